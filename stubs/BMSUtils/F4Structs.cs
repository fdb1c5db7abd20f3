// Stand-in for the outside BMSUtils library: the record types of the game's class tables and
// campaign data (namespace BMSUtils.F4Structs), holding only the fields WeaponDeliveryPlanner uses.
// Field names follow the callers; the XML readers (ClassTables.cs) fill them by name.
using System;

namespace BMSUtils.F4Structs
{
    /// <summary>A campaign entity id: creator and serial number.</summary>
    public struct VU_ID
    {
        public uint num_;
        public uint creator_;
    }

    public struct VuClassData
    {
        /// <summary>Domain, Class, Type, SubType, Specific, Owner, and two spare bytes.</summary>
        public byte[] classInfo_;
    }

    public struct Falcon4EntityClassType
    {
        public VuClassData vuClassData;
        public short[] visType;
        public short vehicleDataIndex;
        public byte dataType;
    }

    public struct ObjClassDataType
    {
        public short Index;
        public char[] Name;
        public short PtDataIndex;
        public short IconIndex;
        public short Features;
        public short FirstFeature;
    }

    public struct FeatureClassDataType
    {
        public short Index;
        public char[] Name;
        public byte Priority;
        public ushort Flags;
    }

    public struct FeatureOffset
    {
        public float x;
        public float y;
        public float z;
    }

    public struct FeatureEntry
    {
        public short Index;
        public short Flags;
        public byte Value;
        public FeatureOffset Offset;
        public short Facing;
    }

    public struct PtHeaderDataType
    {
        public short objID;
        public byte type;
        public byte count;
        public byte[] features;
        public short data;
        public short first;
        public short texIdx;
        public sbyte runwayNum;
        public sbyte ltrt;
        public short nextHeader;
    }

    public struct PtDataType
    {
        public float xOffset;
        public float yOffset;
        public byte type;
        public byte flags;
    }

    public struct PtDataTypeExtended
    {
        public float xOffset;
        public float yOffset;
        public byte type;
        public byte flags;
        public short rootIdx;
        public short parkingPointGroup;
        public string taxiwayLetter;
    }

    public struct WeaponListDataType
    {
        public char[] Name;
        public short[] WeaponID;
        public byte[] Quantity;
    }

    public struct WeaponClassDataType
    {
        public short Index;
        public ushort Strength;
        public byte DamageType;
        public short Range;
        public ushort Flags;
        public char[] Name;
        public short Weight;
        public short DragIndex;
        public ushort BlastRadius;
        public short RadarType;
        public short SimDataIdx;
        public sbyte MaxAlt;
        public short Rackgroup;
    }

    public struct VehicleClassDataType
    {
        public short Index;
        public uint Flags;
        public char[] Name;
        public int MaxWt;
        public int EmptyWt;
        public int FuelWt;
        public short CruiseAlt;
        public short RadarType;
        public byte[] Strength;
        public byte[] Range;
        public byte[] Detection;
        public short[] Weapon;
        public byte[] Weapons;
    }

    public struct SimWeaponDataType
    {
        public int flags;
        public float cd;
        public float weight;
        public float area;
        public char[] mnemonic;
        public int weaponClass;
        public int domain;
        public int weaponType;
    }

    public struct UnitClassDataType
    {
        public short Index;
        public short[] VehicleType;
        public ushort Flags;
        public char[] Name;
        public int MoveType;
        public short MaxRange;
        public int Fuel;
        public short Rate;
        public short PtDataIndex;
        public byte[] Scores;
        public byte[] Strength;
        public byte[] Range;
        public byte[] Detection;
        public byte RadarVehicle;
        public short IconIndex;
    }

    public struct SimACDefType
    {
        public int airframeIdx;
    }

    public struct SquadronStoresDataType
    {
        public short Index;
        public byte[] Stores;
    }

    public struct LoadoutStruct
    {
        public short[] WeaponID;
        public byte[] WeaponCount;
    }

    public struct DirtyDataClassType { public byte[] data; }
    public struct IRDataType { public char[] Name; }
    public struct RadarDataType { public char[] Name; }
    public struct RocketClassDataType { public short weaponId; }
    public struct RwrDataType { public char[] Name; }
    public struct VisualDataType { public char[] Name; }
    public struct CellState { public byte[] data; }
    public struct Weather { public byte[] data; }
    public struct MissionRequest { public byte[] data; }

    /// <summary>A persistant (lasting) object of the campaign: a crater, a wreck.</summary>
    public struct PersistantObject
    {
        public float x;
        public float y;
        public VU_ID unionData;
        public short visType;
        public short flags;
    }

    /// <summary>First index and count of the records that belong to one objective class.</summary>
    public struct ItemCountVec
    {
        public int First;
        public int Count;
    }

    public struct EventNode
    {
        public short x;
        public short y;
        public uint time;
        public byte flags;
        public byte Team;
        public ushort eventTextSize;
        public string eventText;
    }

    /// <summary>One steerpoint line of the data card.</summary>
    public struct Flightplan
    {
        public int Action;
        public double Alt;
        public uint Arrive;
        public uint Depart;
        public double Distance;
        public short Formation;
        public double Fuel;
        public double Heading;
        public string Latitude;
        public string Longtitude;
        public double Speed;
    }

    public struct BMSRack
    {
        public string rackName;
        public int rackCT;
        public int stations;
        public string[] wClass;
        public int[] wId;
    }

    public struct BMSPylon
    {
        public int pylonCT;
        public string[] rackNameList;
    }

    public struct BMSRackGroup
    {
        public string groupname;
        public BMSPylon[] pylonList;
    }

    public struct BMSRacks
    {
        public BMSRack[] Racks;
        public BMSRackGroup[] RackGroups;
    }

    public struct HDRParent
    {
        public float minX;
        public float maxX;
        public float minY;
        public float maxY;
        public float minZ;
        public float maxZ;
    }

    public struct HDR
    {
        public HDRParent[] Parents;
    }

    /// <summary>Projection values of the new terrain (set by the program).</summary>
    public struct TransverseMercatorMeta
    {
        public int HEIGHTMAP_SIZE;
        public float METER_RES;
        public float GRID_TO_FT;
        public float FT_TO_GRID;
        public float GRID_OFFSET;
        public double theaterSizeInMeters;
        public double offsetX;
        public double offsetY;
        public double Meridian;
        public string theaterName;
        public double centerLat;
        public double centerLon;
    }

    /// <summary>A point of an airbase layout (runway corner, taxi point, parking spot, ...).</summary>
    public struct RunwayPoint
    {
        public int Nr;
        public int Idx;
        public int Type;
        public int Group;
        public float xOffset;
        public float yOffset;
        public float FeetX;
        public float FeetY;
        public string North;
        public string East;
        public string taxiwayLetter;
    }

    public struct HeliSpots
    {
        public int Nr;
        public float xOffset;
        public float yOffset;
        public float FeetX;
        public float FeetY;
        public string North;
        public string East;
    }

    public struct Runway
    {
        public int Heading;
        public int MagHdg;
        public int LtRt;
        public int Prio;
        public float Var;
        public int texIdx;
        public RunwayPoint[] RwyPt;
        public RunwayPoint[] TaxiPt;
        public RunwayPoint[] Spots;
        public RunwayPoint[] SupportPt;
        public HeliSpots[] HeliPt;
    }
}
