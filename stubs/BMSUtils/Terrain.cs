// Stand-in for the outside BMSUtils library: the terrain readers (theater.map and the
// theater[_<set>].L<lod> elevation post files) and the elevation post lookups.
// The game's terrain layout can't be had; the stand-in reads a plain layout of the same items:
//   theater.map: Single baseLat, Single baseLong, Int32 NumLODs, then per LOD Int32 posts wide
//                (east), Int32 posts high (north), Single feet between posts.
//   theater[_<set>].L<lod>: rows from south to north, each from west to east, of
//                Int16 elevation (feet above sea level) and UInt16 texture id per post.
// Post (column c, row r) stands at feet east = c * spacing, feet north = r * spacing.
using System;
using System.IO;

namespace BMSUtils.BMSUtils.Terrain
{
    public struct ElevationPostRecord
    {
        public short Elevation;
        public ushort TextureId;
    }

    public class TheaterDotMapFileInfo
    {
        public float baseLat;
        public float baseLong;
        public int NumLODs;
        public int[] PostsWide;
        public int[] PostsHigh;
        public float[] FeetBetweenPosts;
    }

    public class TheaterDotLxFileInfo
    {
        public int LOD;
        public int PostsWide;
        public int PostsHigh;
        public float FeetBetweenPosts;
        /// <summary>The posts, row by row (south first).</summary>
        public ElevationPostRecord[] L;
    }

    public class TerrainDB
    {
        public TheaterDotMapFileInfo TheaterDotMap;
        public TheaterDotLxFileInfo[] TheaterDotLxFiles;
    }

    public class TheaterDotMapFileReader
    {
        public TheaterDotMapFileInfo ReadTheaterDotMapFile(string file)
        {
            var map = new TheaterDotMapFileInfo();
            using (var r = new BinaryReader(File.OpenRead(file)))
            {
                map.baseLat = r.ReadSingle();
                map.baseLong = r.ReadSingle();
                map.NumLODs = r.ReadInt32();
                map.PostsWide = new int[map.NumLODs];
                map.PostsHigh = new int[map.NumLODs];
                map.FeetBetweenPosts = new float[map.NumLODs];
                for (int i = 0; i < map.NumLODs; i++)
                {
                    map.PostsWide[i] = r.ReadInt32();
                    map.PostsHigh[i] = r.ReadInt32();
                    map.FeetBetweenPosts[i] = r.ReadSingle();
                }
            }
            return map;
        }
    }

    public class TheaterDotLxFileReader
    {
        /// <summary>Reads theater[_tileSet].L&lt;lod&gt; in terrainDir; the post counts and spacing
        /// come from theater.map in the same folder.</summary>
        public TheaterDotLxFileInfo LoadTheaterDotLxFile(int lod, string terrainDir, string tileSet)
        {
            string dir = Path.GetDirectoryName(terrainDir.Replace('\\', Path.DirectorySeparatorChar)) ?? "";
            var map = new TheaterDotMapFileReader().ReadTheaterDotMapFile(Path.Combine(dir, "theater.map"));
            string file = Path.Combine(dir, "theater" + (string.IsNullOrEmpty(tileSet) ? "" : "_" + tileSet) + ".L" + lod);
            var lx = new TheaterDotLxFileInfo
            {
                LOD = lod,
                PostsWide = map.PostsWide[lod],
                PostsHigh = map.PostsHigh[lod],
                FeetBetweenPosts = map.FeetBetweenPosts[lod]
            };
            lx.L = new ElevationPostRecord[lx.PostsWide * lx.PostsHigh];
            using (var r = new BinaryReader(File.OpenRead(file)))
            {
                for (int i = 0; i < lx.L.Length; i++)
                {
                    lx.L[i].Elevation = r.ReadInt16();
                    lx.L[i].TextureId = r.ReadUInt16();
                }
            }
            return lx;
        }
    }

    public class NearestElevationPostColumnAndRowCalculator
    {
        /// <summary>Column and row of the post nearest to the point, at LOD 2, kept inside the map.</summary>
        public void GetNearestElevationPostColumnAndRowForNorthEastCoordinates(float feetNorth, float feetEast, ref int column, ref int row, TerrainDB db)
        {
            TheaterDotLxFileInfo lx = db.TheaterDotLxFiles[2];
            column = Clamp((int)Math.Round(feetEast / lx.FeetBetweenPosts), lx.PostsWide);
            row = Clamp((int)Math.Round(feetNorth / lx.FeetBetweenPosts), lx.PostsHigh);
        }

        internal static int Clamp(int v, int count)
        {
            return Math.Max(0, Math.Min(count - 1, v));
        }
    }

    public class ColumnAndRowElevationPostRecordRetriever
    {
        public ElevationPostRecord GetElevationPostRecordByColumnAndRow(int column, int row, int lod, TerrainDB db)
        {
            TheaterDotLxFileInfo lx = db.TheaterDotLxFiles[lod];
            return lx.L[row * lx.PostsWide + column];
        }
    }

    public class TerrainHeightCalculator
    {
        /// <summary>Terrain height in feet at the point, from the four LOD 2 posts around it
        /// (bilinear). Points outside the map take the nearest edge.</summary>
        public float CalculateTerrainHeight(float feetNorth, float feetEast, TerrainDB db)
        {
            TheaterDotLxFileInfo lx = db.TheaterDotLxFiles[2];
            float fc = Math.Max(0f, Math.Min(lx.PostsWide - 1, feetEast / lx.FeetBetweenPosts));
            float fr = Math.Max(0f, Math.Min(lx.PostsHigh - 1, feetNorth / lx.FeetBetweenPosts));
            int c0 = (int)Math.Floor(fc), r0 = (int)Math.Floor(fr);
            int c1 = Math.Min(c0 + 1, lx.PostsWide - 1), r1 = Math.Min(r0 + 1, lx.PostsHigh - 1);
            float tx = fc - c0, ty = fr - r0;
            float h00 = lx.L[r0 * lx.PostsWide + c0].Elevation;
            float h10 = lx.L[r0 * lx.PostsWide + c1].Elevation;
            float h01 = lx.L[r1 * lx.PostsWide + c0].Elevation;
            float h11 = lx.L[r1 * lx.PostsWide + c1].Elevation;
            float south = h00 + (h10 - h00) * tx;
            float north = h01 + (h11 - h01) * tx;
            return south + (north - south) * ty;
        }
    }
}
