/*
 * Tests feed a .reg file through the converter's private Main via reflection and compare the
 * output file byte for byte. Run swaps Console.Out so usage and error text can be checked.
 */
using System;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Text;
using Xunit;

namespace nueRegUnicodeHeader
{
    public class RegUnicodeHeaderTests
    {
        static string Run(params string[] args)
        {
            var output = new StringWriter();
            var saved = Console.Out;
            Console.SetOut(output);
            try
            {
                typeof(Program).GetMethod("Main", BindingFlags.Static | BindingFlags.NonPublic).Invoke(null, new object[] { args });
            }
            finally
            {
                Console.SetOut(saved);
            }
            return output.ToString();
        }

        [Fact]
        public void AsciiRegBecomesUtf16WithHeader()
        {
            string input = Path.GetTempFileName();
            string output = Path.GetTempFileName();
            string data = "[HKEY_LOCAL_MACHINE\\Software\\Test]\r\n\"Value\"=dword:00000001";
            File.WriteAllText(input, data, Encoding.ASCII);
            Run(input, output);
            string nl = Environment.NewLine;
            // 0xFF 0xFE is the UTF-16 little-endian byte order mark, which is what
            // Encoding.Unicode produces; the header line and a trailing newline wrap the unchanged
            // input text.
            byte[] expected = new byte[] { 0xFF, 0xFE }.Concat(Encoding.Unicode.GetBytes("REGEDIT4" + nl + data + nl)).ToArray();
            Assert.Equal(expected, File.ReadAllBytes(output));
        }

        [Fact]
        public void WrongArgumentCountPrintsUsageAndWritesNothing()
        {
            string input = Path.GetTempFileName();
            string output = Path.Combine(Path.GetTempPath(), Guid.NewGuid() + ".reg");
            // Three arguments is one too many, and the output path is a fresh name, so its absence
            // shows nothing was written.
            Assert.Contains("usage: nueRegUnicodeHeader.exe file output", Run(input, output, "extra"));
            Assert.False(File.Exists(output));
        }

        [Fact]
        public void UnreadableInputPrintsError()
        {
            // The input is a random name that does not exist, so reading it must fail.
            Assert.Contains("Error:", Run(Path.Combine(Path.GetTempPath(), Guid.NewGuid() + ".reg"), Path.GetTempFileName()));
        }
    }
}
