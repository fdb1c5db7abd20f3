// Stand-in for the outside BMSUtils library: the class-table readers (namespace BMSUtils).
// Layout read (own, plain): FALCON4_<XXX>.xml holds a root element with one child element per
// record; a record's child elements are named after the fields of its F4Structs type (case is
// ignored). An array field holds its values separated by blanks or commas, or as child
// elements; a structure field holds its own field elements. A record with a Num attribute is put
// at that index, otherwise records follow each other. The game's binary tables (FALCON4.xxx)
// can't be had: the stand-in's binary form holds the same records in the same XML text.
// ObjectiveRelatedData (objective read mode 0): <dir>\OCD_<n>\FED.xml, PDX.xml and PHD.xml hold
// the feature entries, points and point headers of objective class n.
// KoreaObj.hdr (plain binary): Int32 parent count, then per parent 6 x Single minX, maxX, minY,
// maxY, minZ, maxZ. bmsrack.dat (plain text, '#' comments):
//   RACK <name> <rackCT> <stations> <wClass name,..> <wId,wId,..>
//   GROUP <groupname>            followed by its lines   PYLON <pylonCT> <rackName,rackName,..>
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Xml.Linq;
using BMSUtils.F4Structs;

namespace BMSUtils
{
    internal static class XmlRecords
    {
        private const BindingFlags FieldFlags = BindingFlags.Public | BindingFlags.Instance | BindingFlags.IgnoreCase;

        internal static T[] ReadFile<T>(string file)
        {
            XElement root = XDocument.Load(file).Root;
            var list = new List<T>();
            foreach (XElement rec in root.Elements())
            {
                T item = ReadRecord<T>(rec);
                XAttribute num = rec.Attribute("Num");
                int idx = num != null ? int.Parse(num.Value, CultureInfo.InvariantCulture) : list.Count;
                while (list.Count <= idx) list.Add(default(T));
                list[idx] = item;
            }
            return list.ToArray();
        }

        /// <summary>One record file: the root is the record, or holds it as its first child.</summary>
        internal static T ReadSingle<T>(string file)
        {
            XElement root = XDocument.Load(file).Root;
            XElement first = root.Elements().FirstOrDefault();
            if (first != null && typeof(T).GetField(first.Name.LocalName, FieldFlags) == null)
                root = first;
            return ReadRecord<T>(root);
        }

        internal static T ReadRecord<T>(XElement rec)
        {
            return (T)ReadStruct(typeof(T), rec);
        }

        private static object ReadStruct(Type t, XElement e)
        {
            object boxed = Activator.CreateInstance(t);
            foreach (XElement c in e.Elements())
            {
                FieldInfo f = t.GetField(c.Name.LocalName, FieldFlags);
                if (f != null)
                    f.SetValue(boxed, ReadValue(f.FieldType, c));
            }
            return boxed;
        }

        private static object ReadValue(Type t, XElement e)
        {
            if (t == typeof(string))
                return e.Value.Trim();
            if (t == typeof(char[]))
                return e.Value.Trim().ToCharArray();
            if (t.IsArray)
            {
                Type et = t.GetElementType();
                object[] items;
                if (e.HasElements)
                    items = e.Elements().Select(c => ReadValue(et, c)).ToArray();
                else if (et == typeof(string))
                    items = e.Value.Split(new[] { ',' }, StringSplitOptions.RemoveEmptyEntries).Select(s => (object)s.Trim()).ToArray();
                else
                    items = e.Value.Split(new[] { ' ', ',', '\t', '\r', '\n' }, StringSplitOptions.RemoveEmptyEntries).Select(s => Parse(et, s)).ToArray();
                Array arr = Array.CreateInstance(et, items.Length);
                for (int i = 0; i < items.Length; i++) arr.SetValue(items[i], i);
                return arr;
            }
            if (t.IsPrimitive || t.IsEnum)
                return Parse(t, e.Value.Trim());
            return ReadStruct(t, e);
        }

        private static object Parse(Type t, string s)
        {
            if (t.IsEnum)
                return Enum.Parse(t, s, true);
            if (t == typeof(float) || t == typeof(double))
                return Convert.ChangeType(double.Parse(s, CultureInfo.InvariantCulture), t, CultureInfo.InvariantCulture);
            return Convert.ChangeType(long.Parse(s, CultureInfo.InvariantCulture), t, CultureInfo.InvariantCulture);
        }

        /// <summary>
        /// Reads a table. With xmlFound True the XML file is read when it exists; when it is
        /// missing xmlFound becomes False and the binary form (FALCON4.xxx beside it) is read.
        /// With xmlFound False the file given is the binary form. A binary file missing from the
        /// theater's folder is looked for in defaultDir. Nothing is returned when neither exists.
        /// </summary>
        internal static T[] Load<T>(string defaultDir, string file, ref bool xmlFound)
        {
            if (xmlFound)
            {
                if (File.Exists(file))
                    return ReadFile<T>(file);
                xmlFound = false;
                string name = Path.GetFileNameWithoutExtension(file);
                int us = name.IndexOf('_');
                file = Path.Combine(Path.GetDirectoryName(file) ?? "", name.Substring(0, us < 0 ? name.Length : us) + "." + (us < 0 ? "" : name.Substring(us + 1).ToLowerInvariant()));
            }
            if (!File.Exists(file) && !string.IsNullOrEmpty(defaultDir))
                file = Path.Combine(defaultDir, Path.GetFileName(file));
            if (!File.Exists(file))
                return null;
            return ReadFile<T>(file);
        }

        /// <summary>Mode 0: the records of every objective class, in class order, from the
        /// ObjectiveRelatedData folder beside the table (when it exists).</summary>
        internal static T[] LoadObjectiveRelated<T>(string defaultDir, string file, ref bool xmlFound, int readMode, string part)
        {
            string dir = Path.Combine(Path.GetDirectoryName(file) ?? "", "ObjectiveRelatedData");
            if (readMode == 0 && Directory.Exists(dir))
                return ObjectiveFolders(dir).SelectMany(d => PartRecords<T>(d, part)).ToArray();
            return Load<T>(defaultDir, file, ref xmlFound);
        }

        internal static T[] PartRecords<T>(string objDir, string part)
        {
            string f = Path.Combine(objDir, part + ".xml");
            return objDir != "" && File.Exists(f) ? ReadFile<T>(f) : new T[0];
        }

        /// <summary>Folders OCD_n indexed by n; a class with no folder gets Nothing.</summary>
        internal static string[] ObjectiveFolders(string dir)
        {
            var found = new SortedDictionary<int, string>();
            foreach (string d in Directory.GetDirectories(dir, "OCD_*"))
            {
                int n;
                if (int.TryParse(Path.GetFileName(d).Substring(4), NumberStyles.Integer, CultureInfo.InvariantCulture, out n))
                    found[n] = d;
            }
            var result = new string[found.Count == 0 ? 0 : found.Keys.Max() + 1];
            foreach (var kv in found) result[kv.Key] = kv.Value;
            return result.Select(d => d ?? "").ToArray();
        }

        /// <summary>First record index and count of each objective class's part file, or
        /// Nothing when the folder is missing.</summary>
        internal static ItemCountVec[] ItemCounts<T>(string dir, string part)
        {
            if (!Directory.Exists(dir))
                return null;
            string[] folders = ObjectiveFolders(dir);
            var counts = new ItemCountVec[folders.Length];
            int first = 0;
            for (int i = 0; i < folders.Length; i++)
            {
                int n = PartRecords<T>(folders[i], part).Length;
                counts[i].First = first;
                counts[i].Count = n;
                first += n;
            }
            return counts;
        }
    }

    public class AcDefTable
    {
        public SimACDefType[] LoadACD(string defaultDir, string file, ref bool xmlFound) { return XmlRecords.Load<SimACDefType>(defaultDir, file, ref xmlFound); }
    }

    public class ClassTable
    {
        public Falcon4EntityClassType[] LoadCT(string defaultDir, string file, ref bool xmlFound) { return XmlRecords.Load<Falcon4EntityClassType>(defaultDir, file, ref xmlFound); }
    }

    public class DirtyDataTable
    {
        public DirtyDataClassType[] LoadDDP(string defaultDir, string file, ref bool xmlFound) { return XmlRecords.Load<DirtyDataClassType>(defaultDir, file, ref xmlFound); }
    }

    public class FeatureTable
    {
        public FeatureClassDataType[] LoadFCD(string defaultDir, string file, ref bool xmlFound) { return XmlRecords.Load<FeatureClassDataType>(defaultDir, file, ref xmlFound); }
    }

    public class FeatureEntryDataTable
    {
        public FeatureEntry[] LoadFED(string defaultDir, string file, ref bool xmlFound, int readMode) { return XmlRecords.LoadObjectiveRelated<FeatureEntry>(defaultDir, file, ref xmlFound, readMode, "FED"); }
        public ItemCountVec[] ReadXmlFedItemCount(string dir) { return XmlRecords.ItemCounts<FeatureEntry>(dir, "FED"); }
    }

    public class IRSTTable
    {
        public IRDataType[] LoadICD(string defaultDir, string file, ref bool xmlFound) { return XmlRecords.Load<IRDataType>(defaultDir, file, ref xmlFound); }
    }

    public class ObjectTable
    {
        /// <summary>The objective classes themselves always come from the table file.</summary>
        public ObjClassDataType[] LoadOCD(string defaultDir, string file, ref bool xmlFound, int readMode) { return XmlRecords.Load<ObjClassDataType>(defaultDir, file, ref xmlFound); }
    }

    public class PtDataTable
    {
        public PtDataTypeExtended[] LoadPDX(string defaultDir, string file, ref bool xmlFound, int readMode) { return XmlRecords.LoadObjectiveRelated<PtDataTypeExtended>(defaultDir, file, ref xmlFound, readMode, "PDX"); }
    }

    public class PtHeaderDataTable
    {
        public PtHeaderDataType[] LoadPHD(string defaultDir, string file, ref bool xmlFound, int readMode) { return XmlRecords.LoadObjectiveRelated<PtHeaderDataType>(defaultDir, file, ref xmlFound, readMode, "PHD"); }
        public ItemCountVec[] ReadXmlPhdItemCount(string dir) { return XmlRecords.ItemCounts<PtHeaderDataType>(dir, "PHD"); }
    }

    public class RadarTable
    {
        public RadarDataType[] LoadRCD(string defaultDir, string file, ref bool xmlFound) { return XmlRecords.Load<RadarDataType>(defaultDir, file, ref xmlFound); }
    }

    public class RocketDataTable
    {
        public RocketClassDataType[] LoadRKT(string defaultDir, string file, ref bool xmlFound) { return XmlRecords.Load<RocketClassDataType>(defaultDir, file, ref xmlFound); }
    }

    public class RwrTable
    {
        public RwrDataType[] LoadRWD(string defaultDir, string file, ref bool xmlFound) { return XmlRecords.Load<RwrDataType>(defaultDir, file, ref xmlFound); }
    }

    public class SquadronStoresTable
    {
        public int MinorPart { get; set; }
        public int Build { get; set; }
        public SquadronStoresDataType[] LoadSSD(string defaultDir, string file, ref bool xmlFound) { return XmlRecords.Load<SquadronStoresDataType>(defaultDir, file, ref xmlFound); }
        public SquadronStoresDataType ReadXmlSSD_DOM_Single(string file) { return XmlRecords.ReadSingle<SquadronStoresDataType>(file); }
    }

    public class SimWeaponTable
    {
        public SimWeaponDataType[] LoadSWD(string defaultDir, string file, ref bool xmlFound) { return XmlRecords.Load<SimWeaponDataType>(defaultDir, file, ref xmlFound); }
        public SimWeaponDataType ReadXmlSWD_Single(string file) { return XmlRecords.ReadSingle<SimWeaponDataType>(file); }
    }

    public class UnitTable
    {
        public UnitClassDataType[] LoadUCD(string defaultDir, string file, ref bool xmlFound) { return XmlRecords.Load<UnitClassDataType>(defaultDir, file, ref xmlFound); }
        public UnitClassDataType ReadXmlUCD_DOM_Single(string file) { return XmlRecords.ReadSingle<UnitClassDataType>(file); }
    }

    public class VehicleTable
    {
        public VehicleClassDataType[] LoadVCD(string defaultDir, string file, ref bool xmlFound) { return XmlRecords.Load<VehicleClassDataType>(defaultDir, file, ref xmlFound); }
        public VehicleClassDataType ReadXmlVCD_Single(string file) { return XmlRecords.ReadSingle<VehicleClassDataType>(file); }
    }

    public class VisualDataTable
    {
        public VisualDataType[] LoadVSD(string defaultDir, string file, ref bool xmlFound) { return XmlRecords.Load<VisualDataType>(defaultDir, file, ref xmlFound); }
    }

    public class WeaponTable
    {
        public WeaponClassDataType[] LoadWCD(string defaultDir, string file, ref bool xmlFound) { return XmlRecords.Load<WeaponClassDataType>(defaultDir, file, ref xmlFound); }
        public WeaponClassDataType ReadXmlWCD_Single(string file) { return XmlRecords.ReadSingle<WeaponClassDataType>(file); }
    }

    public class WeaponListData
    {
        public WeaponListDataType[] LoadWLD(string defaultDir, string file, ref bool xmlFound) { return XmlRecords.Load<WeaponListDataType>(defaultDir, file, ref xmlFound); }
        public WeaponListDataType ReadXmlWLD_Single(string file) { return XmlRecords.ReadSingle<WeaponListDataType>(file); }
    }

    public class HDRTable
    {
        public HDR ReadHDRTable(string file)
        {
            var hdr = new HDR();
            using (var r = new BinaryReader(File.OpenRead(file)))
            {
                hdr.Parents = new HDRParent[r.ReadInt32()];
                for (int i = 0; i < hdr.Parents.Length; i++)
                {
                    hdr.Parents[i].minX = r.ReadSingle();
                    hdr.Parents[i].maxX = r.ReadSingle();
                    hdr.Parents[i].minY = r.ReadSingle();
                    hdr.Parents[i].maxY = r.ReadSingle();
                    hdr.Parents[i].minZ = r.ReadSingle();
                    hdr.Parents[i].maxZ = r.ReadSingle();
                }
            }
            return hdr;
        }
    }

    public class RackTable
    {
        public BMSRacks LoadRack(string file)
        {
            var racks = new List<BMSRack>();
            var groups = new List<BMSRackGroup>();
            var pylons = new List<BMSPylon>();
            foreach (string raw in File.ReadAllLines(file))
            {
                string line = raw.Trim();
                if (line.Length == 0 || line.StartsWith("#")) continue;
                string[] p = line.Split(new[] { ' ', '\t' }, StringSplitOptions.RemoveEmptyEntries);
                switch (p[0].ToUpperInvariant())
                {
                    case "RACK":
                        racks.Add(new BMSRack
                        {
                            rackName = p[1],
                            rackCT = int.Parse(p[2], CultureInfo.InvariantCulture),
                            stations = int.Parse(p[3], CultureInfo.InvariantCulture),
                            wClass = p.Length > 4 ? p[4].Split(new[] { ',' }, StringSplitOptions.RemoveEmptyEntries) : new string[0],
                            wId = Ints(p.Length > 5 ? p[5] : "")
                        });
                        break;
                    case "GROUP":
                        CloseGroup(groups, pylons);
                        groups.Add(new BMSRackGroup { groupname = p[1] });
                        break;
                    case "PYLON":
                        pylons.Add(new BMSPylon
                        {
                            pylonCT = int.Parse(p[1], CultureInfo.InvariantCulture),
                            rackNameList = p.Length > 2 ? p[2].Split(',') : new string[0]
                        });
                        break;
                }
            }
            CloseGroup(groups, pylons);
            return new BMSRacks { Racks = racks.ToArray(), RackGroups = groups.ToArray() };
        }

        private static void CloseGroup(List<BMSRackGroup> groups, List<BMSPylon> pylons)
        {
            if (groups.Count == 0) return;
            BMSRackGroup g = groups[groups.Count - 1];
            g.pylonList = pylons.ToArray();
            groups[groups.Count - 1] = g;
            pylons.Clear();
        }

        private static int[] Ints(string s)
        {
            return s.Split(new[] { ',' }, StringSplitOptions.RemoveEmptyEntries).Select(v => int.Parse(v, CultureInfo.InvariantCulture)).ToArray();
        }
    }
}
