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
        public short dataPtr;
    }

    public struct ObjClassDataType
    {
        public short Index;
        public char[] Name;
        public short DataRate;
        public short DeagDistance;
        public short PtDataIndex;
        public short IconIndex;
        public short Features;
        public short FirstFeature;
    }

    public struct FeatureClassDataType
    {
        public short Index;
        public char[] Name;
        public short RepairTime;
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
        public byte[] eClass;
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
        public float sinHeading;
        public float cosHeading;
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
        public float zOffset;
        public float maxHeight;
        public float maxWidth;
        public float maxLength;
        public byte type;
        public byte flags;
        public short rootIdx;
        public short branchIdx;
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
        public byte[] HitChance;
        public byte FireRate;
        public byte Rariety;
        public ushort GuidanceFlags;
        public byte Collective;
        public short SimweapIndex;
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
        public short HitPoints;
        public uint Flags;
        public char[] Name;
        public char[] NCTR;
        public float RCSfactor;
        public int MaxWt;
        public int EmptyWt;
        public int FuelWt;
        public short FuelEcon;
        public short EngineSound;
        public short HighAlt;
        public short LowAlt;
        public short CruiseAlt;
        public short MaxSpeed;
        public short RadarType;
        public short NumberOfPilots;
        public ushort RackFlags;
        public ushort VisibleFlags;
        public byte CallsignIndex;
        public byte CallsignSlots;
        public byte[] HitChance;
        public byte[] Strength;
        public byte[] Range;
        public byte[] Detection;
        public short[] Weapon;
        public byte[] Weapons;
        public byte DamageMod;
    }

    public struct SimWeaponDataType
    {
        public int flags;
        public float cd;
        public float weight;
        public float area;
        public float xEjectVel;
        public float yEjectVel;
        public float zEjectVel;
        public char[] mnemonic;
        public int weaponClass;
        public int domain;
        public int weaponType;
        public int dataIdx;
    }

    public struct UnitClassDataType
    {
        public short Index;
        public int NumElements;
        public short[] VehicleType;
        public byte[] VehicleClass;
        public ushort Flags;
        public char[] Name;
        public int MoveType;
        public short MovementSpeed;
        public short MaxRange;
        public int Fuel;
        public short Rate;
        public short PtDataIndex;
        public byte[] Scores;
        public byte Role;
        public byte[] HitChance;
        public byte[] Strength;
        public byte[] Range;
        public byte[] Detection;
        public byte[] DamageMod;
        public byte RadarVehicle;
        public short SpecialIndex;
        public short IconIndex;
    }

    public struct SimACDefType
    {
        public int combatClass;
        public int airframeIdx;
        public int signatureIdx;
        public int[] sensorType;
        public int[] sensorIdx;
    }

    public struct SquadronStoresDataType
    {
        public short Index;
        public byte[] Stores;
        public byte infiniteAG;
        public byte infiniteAA;
        public byte infiniteGun;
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
