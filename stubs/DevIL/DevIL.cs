// Stand-in for the DevIL.NET wrapper (DevIL.DevIL), which no registry serves. Only the two calls the
// program makes: LoadBitmap decodes a .dds (top level) through Pfim, SaveBitmap writes a DXT5 .dds
// through BCnEncoder.Net.
using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Runtime.InteropServices;
using BCnEncoder.Encoder;
using BCnEncoder.Shared;
using Pfim;

namespace DevIL
{
    public static class DevIL
    {
        public static Bitmap LoadBitmap(string filename)
        {
            using (IImage image = global::Pfim.Pfim.FromFile(filename))
            {
                System.Drawing.Imaging.PixelFormat format;
                switch (image.Format)
                {
                    case Pfim.ImageFormat.Rgba32: format = System.Drawing.Imaging.PixelFormat.Format32bppArgb; break;
                    case Pfim.ImageFormat.Rgb24: format = System.Drawing.Imaging.PixelFormat.Format24bppRgb; break;
                    default: throw new NotSupportedException("DDS pixel format " + image.Format);
                }
                var bmp = new Bitmap(image.Width, image.Height, format);
                BitmapData data = bmp.LockBits(new Rectangle(0, 0, image.Width, image.Height), ImageLockMode.WriteOnly, format);
                int rowBytes = image.Width * image.BitsPerPixel / 8;
                for (int y = 0; y < image.Height; y++)
                    Marshal.Copy(image.Data, y * image.Stride, data.Scan0 + y * data.Stride, rowBytes);
                bmp.UnlockBits(data);
                return bmp;
            }
        }

        /// <summary>
        /// The file name's extension is ignored and the output is DDS whatever it says, unlike
        /// DevIL, which picks the file type from the extension.
        /// </summary>
        public static bool SaveBitmap(string filename, Bitmap bitmap)
        {
            int w = bitmap.Width, h = bitmap.Height;
            var pixels = new byte[w * h * 4];
            using (Bitmap argb = bitmap.Clone(new Rectangle(0, 0, w, h), System.Drawing.Imaging.PixelFormat.Format32bppArgb))
            {
                BitmapData data = argb.LockBits(new Rectangle(0, 0, w, h), ImageLockMode.ReadOnly, argb.PixelFormat);
                for (int y = 0; y < h; y++)
                    Marshal.Copy(data.Scan0 + y * data.Stride, pixels, y * w * 4, w * 4);
                argb.UnlockBits(data);
            }
            var encoder = new BcEncoder();
            encoder.OutputOptions.Format = CompressionFormat.Bc3;
            encoder.OutputOptions.FileFormat = OutputFileFormat.Dds;
            encoder.OutputOptions.GenerateMipMaps = false;
            using (FileStream fs = File.Create(filename))
                encoder.EncodeToStream(pixels, w, h, BCnEncoder.Encoder.PixelFormat.Bgra32, fs);
            return true;
        }
    }
}
