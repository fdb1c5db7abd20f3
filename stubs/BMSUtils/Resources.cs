// Stand-in for the outside BMSUtils library: the reader of the game's resource bundles
// (art\resource\*.idx with their .rsc data), used for the map icons.
// The game's bundle layout can't be had; the stand-in reads a plain layout of the same items:
//   <name>.idx: Int32 count, then per resource Int32 type (F4ResourceType), 32 bytes ASCII id
//               (NUL padded), Int32 offset and Int32 length of its data in <name>.rsc.
//   <name>.rsc: the data; an image resource is the bytes of a BMP or PNG image.
using System;
using System.Drawing;
using System.IO;
using System.Text;

namespace BMSUtils.BMSUtils.Resources
{
    public enum F4ResourceType
    {
        Image = 1
    }

    public class F4ResourceBundleReader
    {
        private F4ResourceType[] types = new F4ResourceType[0];
        private string[] ids = new string[0];
        private int[] offsets = new int[0];
        private int[] lengths = new int[0];
        private byte[] data = new byte[0];

        /// <summary>Reads the index file and its .rsc data file.</summary>
        public void Load(string idxFile)
        {
            using (var r = new BinaryReader(File.OpenRead(idxFile)))
            {
                int count = r.ReadInt32();
                types = new F4ResourceType[count];
                ids = new string[count];
                offsets = new int[count];
                lengths = new int[count];
                for (int i = 0; i < count; i++)
                {
                    types[i] = (F4ResourceType)r.ReadInt32();
                    ids[i] = Encoding.ASCII.GetString(r.ReadBytes(32)).TrimEnd('\0');
                    offsets[i] = r.ReadInt32();
                    lengths[i] = r.ReadInt32();
                }
            }
            data = File.ReadAllBytes(Path.ChangeExtension(idxFile, ".rsc"));
        }

        public int NumResources()
        {
            return ids.Length;
        }

        public string GetResourceID(int index)
        {
            return ids[index];
        }

        public F4ResourceType GetResourceType(int index)
        {
            return types[index];
        }

        /// <summary>The image of an image resource, or Nothing for any other kind.</summary>
        public Bitmap GetImageResource(int index)
        {
            if (types[index] != F4ResourceType.Image)
                return null;
            using (var ms = new MemoryStream(data, offsets[index], lengths[index]))
            using (var img = Image.FromStream(ms))
                return new Bitmap(img);
        }
    }
}
