// Stand-in for the outside LZSS codec (Lzss.Codec) that unpacks the campaign blocks.
// Own code: classic LZSS with a 4096-byte ring buffer (starting at 4078, filled with zeros),
// matches of 3 to 18 bytes, and a flag byte before every 8 items (bit set = literal byte,
// bit clear = 2-byte match: low 8 bits of the ring position, then high 4 bits << 4 | length-3).
using System;

namespace Lzss
{
    public static class Codec
    {
        private const int N = 4096;
        private const int F = 18;
        private const int THRESHOLD = 2;

        /// <summary>Unpacks data into exactly uncompressedLength bytes (fewer if the input ends).</summary>
        public static byte[] Decompress(byte[] compressed, int uncompressedLength)
        {
            var ring = new byte[N];
            int r = N - F;
            var output = new byte[uncompressedLength];
            int outPos = 0;
            int inPos = 0;
            int flags = 0;
            while (outPos < uncompressedLength && inPos < compressed.Length)
            {
                flags >>= 1;
                if ((flags & 0x100) == 0)
                {
                    flags = compressed[inPos++] | 0xFF00;
                    if (inPos >= compressed.Length) break;
                }
                if ((flags & 1) != 0)
                {
                    byte c = compressed[inPos++];
                    output[outPos++] = c;
                    ring[r] = c;
                    r = (r + 1) & (N - 1);
                }
                else
                {
                    if (inPos + 1 >= compressed.Length) break;
                    int i = compressed[inPos++];
                    int j = compressed[inPos++];
                    i |= (j & 0xF0) << 4;
                    j = (j & 0x0F) + THRESHOLD;
                    for (int k = 0; k <= j && outPos < uncompressedLength; k++)
                    {
                        byte c = ring[(i + k) & (N - 1)];
                        output[outPos++] = c;
                        ring[r] = c;
                        r = (r + 1) & (N - 1);
                    }
                }
            }
            if (outPos < uncompressedLength)
                Array.Resize(ref output, outPos);
            return output;
        }
    }
}
