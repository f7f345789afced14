// Replacement for the LZMA SDK's SevenZip.Lzma.Decompress, written from its caller (223 TarManager,
// ".lzma" archives). A .lzma file holds 5 bytes of coder properties, the uncompressed size as 8 bytes
// little-endian (all ones when unknown) and then the LZMA data; the decoding is handed on to
// SharpCompress's LzmaStream.
using System;
using System.IO;
using SharpCompress.Compressors.LZMA;

namespace SevenZip
{
    public static class Lzma
    {
        public static void Decompress(Stream input, Stream output)
        {
            byte[] properties = ReadExactly(input, 5);
            long outputSize = BitConverter.ToInt64(ReadExactly(input, 8), 0);
            using (var decoder = new LzmaStream(properties, input, -1, outputSize))
            {
                decoder.CopyTo(output);
            }
        }

        private static byte[] ReadExactly(Stream input, int count)
        {
            byte[] buffer = new byte[count];
            int done = 0;
            while (done < count)
            {
                int read = input.Read(buffer, done, count - done);
                if (read <= 0)
                    throw new EndOfStreamException("The LZMA header is incomplete.");
                done += read;
            }
            return buffer;
        }
    }
}
