/*
 * Copies a text file into a new UTF-16 file, adding a "REGEDIT4" line before it and a line break
 * after it.
 */
using System;
using System.Text;
using System.IO;

namespace nueRegUnicodeHeader
{
    class Program
    {
        static void Main(string[] args)
        {
            Console.WriteLine("nueRegUnicodeHeader (c) 2008 VelviRex");
            // Any other argument count only prints usage, and nothing is read or written.
            if (args.Length == 2)
            {
                addRegHeader(args[0], args[1]);
            }
            else
            {
                Console.WriteLine("usage: nueRegUnicodeHeader.exe file output");
            }
        }
        static private void addRegHeader(string infile, string outfile)
        {
            try
            {
                Console.WriteLine("Opening: " + infile);
                // Bytes above 127 decode as '?', so non-ASCII characters are lost.
                TextReader tr = new StreamReader(infile, new ASCIIEncoding());
                string regText = tr.ReadToEnd();
                tr.Close();
                tr.Dispose();

                // Passing false overwrites an existing output file, and UnicodeEncoding writes
                // little-endian UTF-16 with a byte order mark.
                TextWriter tw = new StreamWriter(outfile, false, new UnicodeEncoding());
                Console.WriteLine("Writing RegHeader: " + outfile);
                tw.WriteLine("REGEDIT4");
                Console.WriteLine("Writing Data: " + outfile);
                tw.Write(regText);
                Console.WriteLine("Writing EndLine: " + outfile);
                tw.WriteLine("");
                tw.Close();
            }
            catch (Exception ex)
            {
                // Failures are only printed, so the process still exits with code zero.
                Console.WriteLine("Error: " + ex.Message);
            }
        }
        static private void cleanFiles(FileInfo[] files)
        {
            foreach (FileInfo fi in files)
            {
                // The check is for exactly Normal, so any set flag, such as ReadOnly or Archive,
                // leads to a reset that clears them all.
                if (fi.Attributes != FileAttributes.Normal)
                {
                    Console.WriteLine("Cleaning Attributes: " + fi.FullName);
                    fi.Attributes = FileAttributes.Normal;
                }
            }
        }
    }
}
