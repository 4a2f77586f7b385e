/*
 * Tests drive the partition-table fixer by writing a crafted disk image to a temp file and calling
 * the program's private Main through reflection with that path. Each test then checks the captured
 * console text and, where it matters, the bytes left in the file. Image builds the MBR-style table
 * the fixer reads, and Run captures what Main prints.
 */
using System;
using System.IO;
using System.Reflection;
using Xunit;

namespace nuePartTableFixer
{
    public class FixPartTableTests
    {
        // A 1024-byte image whose partition entries hold the given (LBA start, size) pairs.
        static byte[] Image(int[] entries)
        {
            var img = new byte[1024];
            for (int k = 0; k < entries.Length / 2; k++)
            {
                // Each entry is 16 bytes from offset 446, with its start at +8 and its size at
                // +12, written little-endian on the usual hosts; the other bytes stay zero.
                BitConverter.GetBytes(entries[2 * k]).CopyTo(img, 446 + 16 * k + 8);
                BitConverter.GetBytes(entries[2 * k + 1]).CopyTo(img, 446 + 16 * k + 12);
            }
            return img;
        }

        static string Run(params string[] args)
        {
            var output = new StringWriter();
            var saved = Console.Out;
            // Console.Out is process-wide, so the finally block restores it even when Main throws;
            // otherwise later tests would print into this writer.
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
        public void WrongArgumentCountPrintsUsage()
        {
            Assert.Contains("usage: nuePartTableFixer.exe in", Run());
        }

        [Fact]
        public void AlignedImageIsReportedOkAndLeftUnchanged()
        {
            string path = Path.GetTempFileName();
            // Each start equals the previous start plus size (0x10+0x100=0x110,
            // 0x110+0x200=0x310), so nothing should change.
            byte[] img = Image(new[] { 0x10, 0x100, 0x110, 0x200, 0x310, 0x300 });
            File.WriteAllBytes(path, img);
            string output = Run(path);
            Assert.Contains("Partition 1 OK!", output);
            Assert.Contains("Partition 2 OK!", output);
            Assert.Contains("File is OKAY. No repairs needed.", output);
            Assert.Equal(img, File.ReadAllBytes(path));
        }

        [Theory]
        [InlineData(new[] { 0x10, 0x100, 0x200, 0x200 }, new[] { 0x10, 0x100, 0x110, 0x200 }, "Partition 1 Start Mismatch")]
        [InlineData(new[] { 0x10, 0x100, 0x110, 0x200, 0x400, 0x300 }, new[] { 0x10, 0x100, 0x110, 0x200, 0x310, 0x300 }, "Partition 2 Start Mismatch")]
        [InlineData(new[] { 0x10, 0x100, 0x110, 0x200, 0, 0, 0x400, 0x1000 }, new[] { 0x10, 0x100, 0x110, 0x200, 0, 0, 0x310, 0x10F0 }, "Partition 3 Start Mismatch")]
        public void RepairIsWrittenToTheEntryItFixes(int[] before, int[] after, string report)
        {
            string path = Path.GetTempFileName();
            File.WriteAllBytes(path, Image(before));
            string output = Run(path);
            Assert.Contains(report, output);
            Assert.Contains("Done!", output);
            Assert.Equal(Image(after), File.ReadAllBytes(path));
            // A second run must find nothing left to fix, so the repair holds.
            Assert.Contains("File is OKAY. No repairs needed.", Run(path));
        }

        [Fact]
        public void MissingFileIsAFatalError()
        {
            Assert.Contains("Fatal Error:", Run(Path.Combine(Path.GetTempPath(), Guid.NewGuid() + ".img")));
        }

        [Fact]
        public void ImageShorterThanTheTableIsAFatalErrorThatClosesTheFile()
        {
            string path = Path.GetTempFileName();
            File.WriteAllBytes(path, new byte[100]);
            Assert.Contains("Fatal Error:", Run(path));
            // Opening with FileShare.None throws if the program still holds the file after the
            // error.
            new FileStream(path, FileMode.Open, FileAccess.ReadWrite, FileShare.None).Close();
        }
    }
}
