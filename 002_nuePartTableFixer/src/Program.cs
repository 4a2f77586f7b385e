/*
 * Reads the four-entry partition table that follows the first 446 bytes of an image file and
 * decodes each entry's start and length from the low three bytes of their little-endian fields. It
 * then checks that partition 1 begins where partition 0 ends, that partition 2 begins where
 * partition 1 ends, and, only when partition 2 is empty, that partition 3 does. Starts are
 * corrected in that order, so a fix to partition 1 feeds into the checks for 2 and 3. The file is
 * read and closed, and only if something changed is it reopened to patch the table bytes in place;
 * no other data is moved.
 */
using System;
using System.IO;

namespace nuePartTableFixer
{
    class Program
    {
        /// <summary>
        /// Expects exactly one argument, the image path; any other count prints usage and opens no
        /// file.
        /// </summary>
        static void Main(string[] args)
        {
            Console.WriteLine("nuePartTableFixer v1.0");
            Console.WriteLine("(c) 2008 VelviRex for nueROM 2.0 5xxx builds only");

            if (args.Length != 1)
            {
                Console.WriteLine("help: run nuePartTableFixer BEFORE running nbmerge");
                Console.WriteLine("usage: nuePartTableFixer.exe in");
            }
            else
                FixPartTable(args[0]);
        }

        /// <summary>
        /// Every exception is caught below and reported as a message, so nothing propagates to
        /// Main.
        /// </summary>
        public static void FixPartTable(string input)
        {
            BinaryReader file = null;
            try
            {
                // Opening for read-write makes a read-only or locked file fail here, before
                // anything is decoded.
                file = new BinaryReader(new System.IO.FileStream(input, FileMode.Open, FileAccess.ReadWrite));
                // 66 bytes covers four 16-byte entries plus the two bytes after them; only the
                // entries are used.
                byte[] pTable = new byte[66];
                int i = 0;

                // Skips to byte 446, where the first entry begins; a file shorter than that ends
                // with an end-of-stream error.
                while (i < 446)
                {
                    file.ReadByte();
                    i++;
                }

                // The returned count is not checked, so on a short file the unread tail of pTable
                // stays zero and those entries decode as empty.
                file.Read(pTable, 0, 66);

                // Row i holds entry i's three low bytes; the fourth byte of each four-byte field
                // is never read, so values of 0x1000000 or more lose their top byte.
                byte[,] pOffset = new byte[4, 3];
                byte[,] pSize = new byte[4, 3];
                int[] pOffsetInt = new int[4];
                int[] pSizeInt = new int[4];

                // Entry i starts at 16*i in pTable, with its start field at +8 and its length
                // field at +12.
                pOffset[0, 0] = pTable[0x8];
                pOffset[0, 1] = pTable[0x9];
                pOffset[0, 2] = pTable[0xA];
                pSize[0, 0] = pTable[0xc];
                pSize[0, 1] = pTable[0xd];
                pSize[0, 2] = pTable[0xe];

                // Little-endian assembly, e.g. bytes 0x3F, 0x00, 0x01 give 0x3F + 0x0000 + 0x10000
                // = 0x1003F.
                pOffsetInt[0] = pOffset[0, 0] + (pOffset[0, 1] << 8) + (pOffset[0, 2] << 16);

                pSizeInt[0] = pSize[0, 0] + (pSize[0, 1] << 8) + (pSize[0, 2] << 16);

                pOffset[1, 0] = pTable[0x18];
                pOffset[1, 1] = pTable[0x19];
                pOffset[1, 2] = pTable[0x1A];
                pSize[1, 0] = pTable[0x1C];
                pSize[1, 1] = pTable[0x1D];
                pSize[1, 2] = pTable[0x1E];

                pOffsetInt[1] = pOffset[1, 0] + (pOffset[1, 1] << 8) + (pOffset[1, 2] << 16);

                pSizeInt[1] = pSize[1, 0] + (pSize[1, 1] << 8) + (pSize[1, 2] << 16);

                pOffset[2, 0] = pTable[0x28];
                pOffset[2, 1] = pTable[0x29];
                pOffset[2, 2] = pTable[0x2A];
                pSize[2, 0] = pTable[0x2C];
                pSize[2, 1] = pTable[0x2D];
                pSize[2, 2] = pTable[0x2E];

                pOffsetInt[2] = pOffset[2, 0] + (pOffset[2, 1] << 8) + (pOffset[2, 2] << 16);

                pSizeInt[2] = pSize[2, 0] + (pSize[2, 1] << 8) + (pSize[2, 2] << 16);

                pOffset[3, 0] = pTable[0x38];
                pOffset[3, 1] = pTable[0x39];
                pOffset[3, 2] = pTable[0x3A];
                pSize[3, 0] = pTable[0x3C];
                pSize[3, 1] = pTable[0x3D];
                pSize[3, 2] = pTable[0x3E];

                pOffsetInt[3] = pOffset[3, 0] + (pOffset[3, 1] << 8) + (pOffset[3, 2] << 16);

                pSizeInt[3] = pSize[3, 0] + (pSize[3, 1] << 8) + (pSize[3, 2] << 16);

                Console.WriteLine("Partition 0: Size: 0x" + pSizeInt[0].ToString("X") + " Offset: 0x" + pOffsetInt[0].ToString("X"));
                Console.WriteLine("Partition 1: Size: 0x" + pSizeInt[1].ToString("X") + " Offset: 0x" + pOffsetInt[1].ToString("X"));
                Console.WriteLine("Partition 2: Size: 0x" + pSizeInt[2].ToString("X") + " Offset: 0x" + pOffsetInt[2].ToString("X"));
                Console.WriteLine("Partition 3: Size: 0x" + pSizeInt[3].ToString("X") + " Offset: 0x" + pOffsetInt[3].ToString("X"));

                bool needsRepair = false;

                // A zero length marks an absent entry, which is neither checked nor changed.
                if (pSizeInt[1] != 0)
                {
                    // Partition 0 is taken as correct; e.g. offset 0x3F with size 0x1000 requires
                    // partition 1 to start at 0x103F.
                    if (pSizeInt[0] + pOffsetInt[0] != pOffsetInt[1])
                    {
                        Console.WriteLine("Partition 1 Start Mismatch - was: 0x" + pOffsetInt[1].ToString("X"));
                        pOffsetInt[1] = pSizeInt[0] + pOffsetInt[0];
                        Console.WriteLine("Corrected to: 0x" + pOffsetInt[1].ToString("X"));
                        needsRepair = true;
                    }
                    else
                    {
                        Console.WriteLine("Partition 1 OK!");
                    }
                }
                else
                {
                    Console.WriteLine("No Partition 1!");
                }

                if (pSizeInt[2] != 0)
                {
                    // Uses partition 1's start as possibly corrected above, so one fix shifts the
                    // expected start of the next partition.
                    if (pSizeInt[1] + pOffsetInt[1] != pOffsetInt[2])
                    {
                        Console.WriteLine("Partition 2 Start Mismatch - was: 0x" + pOffsetInt[2].ToString("X"));
                        pOffsetInt[2] = pSizeInt[1] + pOffsetInt[1];
                        Console.WriteLine("Corrected to: 0x" + pOffsetInt[2].ToString("X"));
                        needsRepair = true;
                    }
                    else
                    {
                        Console.WriteLine("Partition 2 OK!");
                    }
                }
                else
                {
                    Console.WriteLine("No Partition 2!");
                }

                // Partition 3 is chained to partition 1 only when partition 2 is empty; if
                // partition 2 exists, partition 3 is not checked.
                if (pSizeInt[2] == 0 && pSizeInt[3] != 0)
                {
                    if (pSizeInt[1] + pOffsetInt[1] != pOffsetInt[3])
                    {
                        Console.WriteLine("Partition 3 Start Mismatch - was: 0x" + pOffsetInt[3].ToString("X"));
                        int difference = pOffsetInt[3];
                        pOffsetInt[3] = pSizeInt[1] + pOffsetInt[1];
                        Console.WriteLine("Corrected to: 0x" + pOffsetInt[3].ToString("X"));
                        // difference is old start minus new start, and adding it to the length
                        // keeps partition 3's end fixed: partition 1 ending at 0x300 and partition
                        // 3 at 0x380 with length 0x1000 becomes start 0x300, length 0x1080, still
                        // ending at 0x1380.
                        difference = difference - pOffsetInt[3];
                        Console.WriteLine("Resizing Storage... was 0x" + pSizeInt[3].ToString("X"));
                        pSizeInt[3] = pSizeInt[3] + difference;
                        Console.WriteLine("Corrected to: 0x" + pSizeInt[3].ToString("X"));


                        needsRepair = true;
                    }
                    else
                    {
                        Console.WriteLine("Partition 3 OK!");
                    }
                }
                else
                {
                    Console.WriteLine("No Partition 3, or Partition 3 does not require repair!");
                }

                // Closed before reopening because this stream only allows read sharing, so the
                // write stream below could not open alongside it.
                file.Close();

                if (!needsRepair)
                {
                    Console.WriteLine("File is OKAY. No repairs needed.");
                }
                else
                {
                    // Corrected values are split back into three little-endian bytes; partition 0
                    // and the lengths of partitions 1 and 2 are never rewritten.
                    pOffset[3, 0] = (byte)pOffsetInt[3];
                    pOffset[3, 1] = (byte)(pOffsetInt[3] >> 8);
                    pOffset[3, 2] = (byte)(pOffsetInt[3] >> 16);
                    pSize[3, 0] = (byte)pSizeInt[3];
                    pSize[3, 1] = (byte)(pSizeInt[3] >> 8);
                    pSize[3, 2] = (byte)(pSizeInt[3] >> 16);
                    pOffset[2, 0] = (byte)pOffsetInt[2];
                    pOffset[2, 1] = (byte)(pOffsetInt[2] >> 8);
                    pOffset[2, 2] = (byte)(pOffsetInt[2] >> 16);
                    pOffset[1, 0] = (byte)pOffsetInt[1];
                    pOffset[1, 1] = (byte)(pOffsetInt[1] >> 8);
                    pOffset[1, 2] = (byte)(pOffsetInt[1] >> 16);

                    Console.WriteLine("Repairing Partition Table...");
                    // Only the three start fields and partition 3's length are written; all other
                    // bytes keep their values, and unchanged starts are rewritten with the same
                    // bytes.
                    BinaryWriter file2 = new BinaryWriter(new System.IO.FileStream(input, FileMode.Open, FileAccess.ReadWrite));
                    file2.Seek(446, SeekOrigin.Begin);
                    //First Partition Skipped
                    file2.Seek(0x18, SeekOrigin.Current);
                    //Second Partition
                    file2.Write(pOffset[1, 0]);
                    file2.Write(pOffset[1, 1]);
                    file2.Write(pOffset[1, 2]);
                    // Entry 1's start occupies table bytes 0x18 to 0x1A, so 13 more bytes land on
                    // 0x28, entry 2's start field.
                    file2.Seek(13, SeekOrigin.Current);
                    //Third Partition
                    file2.Write(pOffset[2, 0]);
                    file2.Write(pOffset[2, 1]);
                    file2.Write(pOffset[2, 2]);
                    // Likewise 0x2B plus 13 lands on 0x38, entry 3's start field.
                    file2.Seek(13, SeekOrigin.Current);
                    //Fourth Partition
                    file2.Write(pOffset[3, 0]);
                    file2.Write(pOffset[3, 1]);
                    file2.Write(pOffset[3, 2]);
                    // Skips the fourth start byte to reach entry 3's length field at 0x3C.
                    file2.Seek(1, SeekOrigin.Current);
                    file2.Write(pSize[3, 0]);
                    file2.Write(pSize[3, 1]);
                    file2.Write(pSize[3, 2]);
                    file2.Flush();
                    file2.Close();
                    Console.WriteLine("Done!");

                }
            }
            catch (Exception e)
            {
                // Only the message is shown and nothing is rethrown, so the program ends normally
                // after a failure.
                Console.WriteLine("Fatal Error: " + e.Message);
            }
            finally
            {
                // A second Close after the one above has no further effect; this covers the paths
                // where an exception skipped it.
                if (file != null)
                    file.Close();
            }
        }
    }
}
