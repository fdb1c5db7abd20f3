// Stand-in for the outside BMSUtils library: the campaign objects and the readers of the
// objective (.OBJ), objective delta (.OBD), persistant object (.PST) and unit (.UNI) blocks of a
// campaign or TE file. The game's own record layouts can't be had, so each block holds a plain
// layout of the same fields, little-endian, in the order the classes below declare them:
//
//   .OBJ / .OBD / .UNI block: Int16 count, Int32 version, Int32 size of the records, then the
//                             records.
//   .PST block (not packed):  Int32 count, then the records.
//   VU_ID = UInt32 num_, UInt32 creator_.
//   CampaignBase = id, UInt16 entityType, Int16 x, Int16 y, Single z, UInt32 spotTime,
//                  Int16 spotted, UInt16 baseFlags, Byte owner, Int16 campId.
//   Objective    = CampaignBase, UInt32 lastRepair, Int32 obj_flags, Byte supply, fuel, losses,
//                  Byte numStatuses, fstatus[numStatuses], Byte priority, Int16 nameId,
//                  Int32 parent (its id's num_), Byte first_owner, Byte links, links x LinkData (VU_ID id,
//                  Byte cost), Single detect_ratio; from version 103 on also Single
//                  simPostion.x, simPostion.y, simHeaing; from 106 on also Byte length and
//                  ASCII CampName.
//   ObjectiveDeltas = VU_ID id, UInt32 last_repair, Byte owner, supply, fuel, losses,
//                  Byte numStatuses, fStatus[numStatuses].
//   PersistantObject = Single x, Single y, VU_ID unionData, Int16 visType, Int16 flags.
//   Team (.TEA block, laid out as .OBJ) = Byte teamColor, Byte number of stances, stance[] (one
//                  RelType a team), Byte length and ASCII teamMotto.
//   Unit record  = UInt16 entityType (decides the kind through the class table, entry
//                  entityType - 100: classInfo_ Domain 2 Air / 3 Land / 4 Sea, Type 1..3),
//                  then CampaignBase (repeating entityType), the Unit fields, the waypoints,
//                  and the fields of the kind (see each Read method).
using System;
using System.Collections.Generic;
using System.IO;
using System.Text;
using BMSUtils.F4Structs;

namespace BMSUtils
{
    /// <summary>Objective type values of classInfo_(2) (the Type byte) of an objective class.</summary>
    public enum Classification : byte
    {
        Air_TacanBeacon = 16
    }

    public struct SimPosition
    {
        public float x;
        public float y;
    }

    public class LinkData
    {
        public VU_ID id;
        public byte cost;
    }

    public class Waypoint
    {
        public short GridX;
        public short GridY;
        public short GridZ;
        public uint Arrive;
        public uint Depart;
        public byte Action;
        public byte RouteAction;
        public byte Formation;
        public uint Flags;
        public VU_ID TargetID;
        public byte TargetBuilding;
        public float Speed;
        public VU_ID[] DesignatedTargetID;
        public byte[] DesignatedTargetBuilding;
    }

    public class Pilot
    {
        public short pilot_id;
        public byte pilot_skill_and_rating;
        public byte pilot_status;
        public byte aa_kills;
        public byte ag_kills;
        public byte as_kills;
        public byte an_kills;
        public short missions_flown;
    }

    public class CampaignBase
    {
        public VU_ID id;
        public ushort entityType;
        public short x;
        public short y;
        public float z;
        public uint spotTime;
        public short spotted;
        public ushort baseFlags;
        public byte owner;
        public short campId;

        internal void ReadBase(BinaryReader r)
        {
            id = BlockReader.ReadVuId(r);
            entityType = r.ReadUInt16();
            x = r.ReadInt16();
            y = r.ReadInt16();
            z = r.ReadSingle();
            spotTime = r.ReadUInt32();
            spotted = r.ReadInt16();
            baseFlags = r.ReadUInt16();
            owner = r.ReadByte();
            campId = r.ReadInt16();
        }
    }

    public class Objective : CampaignBase
    {
        public uint lastRepair;
        public int obj_flags;
        public byte supply;
        public byte fuel;
        public byte losses;
        public byte numStatuses;
        public byte[] fstatus;
        public byte priority;
        public short nameId;
        /// <summary>The num_ of the parent objective's id.</summary>
        public int parent;
        public byte first_owner;
        public byte links;
        public LinkData[] link_data;
        public float detect_ratio;
        public SimPosition simPostion;
        public float simHeaing;
        public string CampName;
    }

    public class ObjectiveDeltas
    {
        public VU_ID id;
        public uint last_repair;
        public byte owner;
        public byte supply;
        public byte fuel;
        public byte losses;
        public byte[] fStatus;
    }

    public class Team
    {
        public byte teamColor;
        public string teamMotto;
        public byte[] stance;
    }

    public class Unit : CampaignBase
    {
        public uint last_check;
        public int roster;
        public int unit_flags;
        public short dest_x;
        public short dest_y;
        public VU_ID target_id;
        public VU_ID cargo_id;
        public byte moved;
        public byte losses;
        public byte tactic;
        public ushort current_wp;
        public short name_id;
        public short reinforcement;
        public ushort numWaypoints;
        public Waypoint[] waypoints;

        internal void ReadUnit(BinaryReader r)
        {
            ReadBase(r);
            last_check = r.ReadUInt32();
            roster = r.ReadInt32();
            unit_flags = r.ReadInt32();
            dest_x = r.ReadInt16();
            dest_y = r.ReadInt16();
            target_id = BlockReader.ReadVuId(r);
            cargo_id = BlockReader.ReadVuId(r);
            moved = r.ReadByte();
            losses = r.ReadByte();
            tactic = r.ReadByte();
            current_wp = r.ReadUInt16();
            name_id = r.ReadInt16();
            reinforcement = r.ReadInt16();
            numWaypoints = r.ReadUInt16();
            waypoints = BlockReader.ReadWaypoints(r, numWaypoints);
        }
    }

    public class AirUnit : Unit { }

    /// <summary>Flight record after the Unit part: UInt32 time_on_target, Int32 fuel_burnt,
    /// Byte mission, Byte callsign_id, Byte callsign_num, VU_ID package, squadron, requester,
    /// Byte loadouts, loadouts x (16 x Int16 WeaponID, 16 x Byte WeaponCount),
    /// 4 x Int32 fuel_initial, 4 x Byte plane_stats, 4 x Int32 laserCode.</summary>
    public class Flight : AirUnit
    {
        public int fuel_burnt;
        public uint last_move;
        public uint last_combat;
        public uint time_on_target;
        public uint mission_over_time;
        public short mission_target;
        public byte use_loadout;
        public byte[] weapons;
        public byte loadouts;
        public LoadoutStruct[] loadout;
        public short[] weapon;
        public byte mission;
        public byte old_mission;
        public byte last_direction;
        public byte priority;
        public byte mission_id;
        public byte dummy;
        public byte eval_flags;
        public byte mission_context;
        public VU_ID package;
        public VU_ID squadron;
        public VU_ID requester;
        public byte[] slots;
        public byte[] pilots;
        public byte[] plane_stats;
        public byte[] player_slots;
        public byte last_player_slot;
        public byte callsign_id;
        public byte callsign_num;
        public int[] fuel_initial;
        public int[] laserCode;
    }

    /// <summary>Package record after the Unit part: Byte elements, elements x VU_ID,
    /// UInt32 takeoff, UInt32 tp_time.</summary>
    public class Package : AirUnit
    {
        public byte elements;
        public VU_ID[] element;
        public VU_ID interceptor;
        public VU_ID awacs;
        public VU_ID jstar;
        public VU_ID ecm;
        public VU_ID tanker;
        public byte wait_cycles;
        public byte flights;
        public short wait_for;
        public short iax, iay, eax, eay, bpx, bpy, tpx, tpy;
        public uint takeoff;
        public uint tp_time;
        public uint package_flags;
        public short caps;
        public short requests;
        public short threat_stats;
        public short responses;
        public byte num_ingress_waypoints;
        public Waypoint[] ingress_waypoints;
        public byte num_egress_waypoints;
        public Waypoint[] egress_waypoints;
        public MissionRequest mis_request;
    }

    /// <summary>Squadron record after the Unit part: Int32 fuel, Byte specialty, VU_ID airbase_id,
    /// Int32 stores count + stores bytes, Byte pilot count + pilots (Int16 pilot_id, Byte skill,
    /// Byte status).</summary>
    public class Squadron : AirUnit
    {
        public int fuel;
        public byte specialty;
        public byte[] stores;
        public Pilot[] pilots;
        public int[] schedule;
        public VU_ID airbase_id;
        public VU_ID hot_spot;
        public VU_ID junk;
        public byte[] rating;
        public short aa_kills, ag_kills, as_kills, an_kills;
        public short missions_flown;
        public short mission_score;
        public byte total_losses;
        public byte pilot_losses;
        public byte squadron_patch;
    }

    public class GroundUnit : Unit
    {
        public byte orders;
        public short division;
        public VU_ID aobj;
    }

    /// <summary>Battalion record after the GroundUnit part (Byte orders, Int16 division, VU_ID aobj):
    /// VU_ID parent_id, UInt32 last_move, UInt32 last_combat, Byte supply, fatigue, morale, heading.</summary>
    public class Battalion : GroundUnit
    {
        public uint last_move;
        public uint last_combat;
        public VU_ID parent_id;
        public VU_ID last_obj;
        public short lfx, lfy, rfx, rfy;
        public byte supply;
        public byte fatigue;
        public byte morale;
        public byte heading;
        public byte final_heading;
        public byte dummy;
        public byte position;
    }

    /// <summary>Brigade record after the GroundUnit part: Byte elements, elements x VU_ID.</summary>
    public class Brigade : GroundUnit
    {
        public VU_ID[] element;
        public byte elements;
    }

    /// <summary>TaskForce record after the Unit part: Byte orders, Byte supply.</summary>
    public class TaskForce : Unit
    {
        public byte orders;
        public byte supply;
    }

    internal static class BlockReader
    {
        internal static VU_ID ReadVuId(BinaryReader r)
        {
            VU_ID id;
            id.num_ = r.ReadUInt32();
            id.creator_ = r.ReadUInt32();
            return id;
        }

        /// <summary>Waypoint: Int16 GridX, GridY, GridZ, UInt32 Arrive, Depart, Byte Action,
        /// Byte Formation, Single Speed, VU_ID TargetID, Byte TargetBuilding.</summary>
        internal static Waypoint[] ReadWaypoints(BinaryReader r, int count)
        {
            var wps = new Waypoint[count];
            for (int i = 0; i < count; i++)
            {
                var w = new Waypoint();
                w.GridX = r.ReadInt16();
                w.GridY = r.ReadInt16();
                w.GridZ = r.ReadInt16();
                w.Arrive = r.ReadUInt32();
                w.Depart = r.ReadUInt32();
                w.Action = r.ReadByte();
                w.Formation = r.ReadByte();
                w.Speed = r.ReadSingle();
                w.TargetID = ReadVuId(r);
                w.TargetBuilding = r.ReadByte();
                w.DesignatedTargetID = new VU_ID[4];
                w.DesignatedTargetBuilding = new byte[4];
                for (int k = 0; k < 4; k++)
                {
                    w.DesignatedTargetID[k] = w.TargetID;
                    w.DesignatedTargetBuilding[k] = w.TargetBuilding;
                }
                wps[i] = w;
            }
            return wps;
        }

        /// <summary>A block that starts with Int16 count, Int32 version and Int32 size of the
        /// records; gives the record count and a reader over the records.</summary>
        internal static BinaryReader OpenBlock(byte[] contents, out int count)
        {
            count = BitConverter.ToInt16(contents, 0);
            int size = BitConverter.ToInt32(contents, 6);
            return new BinaryReader(new MemoryStream(contents, 10, Math.Min(size, contents.Length - 10)));
        }
    }

    /// <summary>Reads the objectives of an .OBJ block. subVer is accepted for the callers' retry
    /// loop; the plain layout has one form per version.</summary>
    public class ObjFile
    {
        public Objective[] objectives;

        public ObjFile(byte[] contents, int version, int subVer)
        {
            int count;
            using (var r = BlockReader.OpenBlock(contents, out count))
            {
                objectives = new Objective[count];
                for (int i = 0; i < count; i++)
                {
                    var o = new Objective();
                    o.ReadBase(r);
                    o.lastRepair = r.ReadUInt32();
                    o.obj_flags = r.ReadInt32();
                    o.supply = r.ReadByte();
                    o.fuel = r.ReadByte();
                    o.losses = r.ReadByte();
                    o.numStatuses = r.ReadByte();
                    o.fstatus = r.ReadBytes(o.numStatuses);
                    o.priority = r.ReadByte();
                    o.nameId = r.ReadInt16();
                    o.parent = r.ReadInt32();
                    o.first_owner = r.ReadByte();
                    o.links = r.ReadByte();
                    o.link_data = new LinkData[o.links];
                    for (int k = 0; k < o.links; k++)
                    {
                        o.link_data[k] = new LinkData { id = BlockReader.ReadVuId(r), cost = r.ReadByte() };
                    }
                    o.detect_ratio = r.ReadSingle();
                    if (version >= 103)
                    {
                        o.simPostion.x = r.ReadSingle();
                        o.simPostion.y = r.ReadSingle();
                        o.simHeaing = r.ReadSingle();
                    }
                    if (version >= 106)
                        o.CampName = Encoding.ASCII.GetString(r.ReadBytes(r.ReadByte()));
                    objectives[i] = o;
                }
            }
        }
    }

    /// <summary>Reads the objective deltas of an .OBD block.</summary>
    public class ObdFile
    {
        public ObjectiveDeltas[] deltas;

        public ObdFile(byte[] contents, int version)
        {
            int count;
            using (var r = BlockReader.OpenBlock(contents, out count))
            {
                deltas = new ObjectiveDeltas[count];
                for (int i = 0; i < count; i++)
                {
                    var d = new ObjectiveDeltas();
                    d.id = BlockReader.ReadVuId(r);
                    d.last_repair = r.ReadUInt32();
                    d.owner = r.ReadByte();
                    d.supply = r.ReadByte();
                    d.fuel = r.ReadByte();
                    d.losses = r.ReadByte();
                    d.fStatus = r.ReadBytes(r.ReadByte());
                    deltas[i] = d;
                }
            }
        }
    }

    /// <summary>Reads the persistant objects of a .PST block.</summary>
    public class PstFile
    {
        public PersistantObject[] persistantObjects;

        public PstFile(byte[] contents, int version)
        {
            using (var r = new BinaryReader(new MemoryStream(contents)))
            {
                int count = r.ReadInt32();
                persistantObjects = new PersistantObject[count];
                for (int i = 0; i < count; i++)
                {
                    PersistantObject p;
                    p.x = r.ReadSingle();
                    p.y = r.ReadSingle();
                    p.unionData = BlockReader.ReadVuId(r);
                    p.visType = r.ReadInt16();
                    p.flags = r.ReadInt16();
                    persistantObjects[i] = p;
                }
            }
        }
    }

    /// <summary>Reads the units of a .UNI block. The kind of each unit comes from its class table
    /// entry; an entityType with no entry, or of no unit kind, throws InvalidDataException.</summary>
    public class UniFile
    {
        public Unit[] units;

        public UniFile(byte[] contents, int version, Falcon4EntityClassType[] classTableEntries)
        {
            int count;
            using (var r = BlockReader.OpenBlock(contents, out count))
            {
                var list = new List<Unit>();
                for (int i = 0; i < count; i++)
                {
                    ushort type = r.ReadUInt16();
                    int idx = type - 100;
                    if (classTableEntries == null || idx < 0 || idx >= classTableEntries.Length)
                        throw new InvalidDataException("Unknown unit type " + type);
                    byte[] ci = classTableEntries[idx].vuClassData.classInfo_;
                    Unit u = MakeUnit(ci[0], ci[2]);
                    if (u == null)
                        throw new InvalidDataException("Type " + type + " is no unit");
                    u.ReadUnit(r);
                    ReadKind(u, r);
                    list.Add(u);
                }
                units = list.ToArray();
            }
        }

        private static Unit MakeUnit(byte domain, byte type)
        {
            if (domain == 2 && type == 1) return new Flight();
            if (domain == 2 && type == 2) return new Package();
            if (domain == 2 && type == 3) return new Squadron();
            if (domain == 3 && type == 1) return new Battalion();
            if (domain == 3 && type == 2) return new Brigade();
            if (domain == 4 && type == 1) return new TaskForce();
            return null;
        }

        private static void ReadKind(Unit u, BinaryReader r)
        {
            if (u is Flight f)
            {
                f.time_on_target = r.ReadUInt32();
                f.fuel_burnt = r.ReadInt32();
                f.mission = r.ReadByte();
                f.callsign_id = r.ReadByte();
                f.callsign_num = r.ReadByte();
                f.package = BlockReader.ReadVuId(r);
                f.squadron = BlockReader.ReadVuId(r);
                f.requester = BlockReader.ReadVuId(r);
                f.loadouts = r.ReadByte();
                f.loadout = new LoadoutStruct[f.loadouts];
                for (int k = 0; k < f.loadouts; k++)
                {
                    f.loadout[k].WeaponID = new short[16];
                    for (int h = 0; h < 16; h++) f.loadout[k].WeaponID[h] = r.ReadInt16();
                    f.loadout[k].WeaponCount = r.ReadBytes(16);
                }
                f.fuel_initial = new int[4];
                for (int k = 0; k < 4; k++) f.fuel_initial[k] = r.ReadInt32();
                f.plane_stats = r.ReadBytes(4);
                f.laserCode = new int[4];
                for (int k = 0; k < 4; k++) f.laserCode[k] = r.ReadInt32();
            }
            else if (u is Package p)
            {
                p.elements = r.ReadByte();
                p.element = new VU_ID[p.elements];
                for (int k = 0; k < p.elements; k++) p.element[k] = BlockReader.ReadVuId(r);
                p.takeoff = r.ReadUInt32();
                p.tp_time = r.ReadUInt32();
            }
            else if (u is Squadron s)
            {
                s.fuel = r.ReadInt32();
                s.specialty = r.ReadByte();
                s.airbase_id = BlockReader.ReadVuId(r);
                s.stores = r.ReadBytes(r.ReadInt32());
                s.pilots = new Pilot[r.ReadByte()];
                for (int k = 0; k < s.pilots.Length; k++)
                    s.pilots[k] = new Pilot { pilot_id = r.ReadInt16(), pilot_skill_and_rating = r.ReadByte(), pilot_status = r.ReadByte() };
            }
            else if (u is GroundUnit g)
            {
                g.orders = r.ReadByte();
                g.division = r.ReadInt16();
                g.aobj = BlockReader.ReadVuId(r);
                if (g is Battalion b)
                {
                    b.parent_id = BlockReader.ReadVuId(r);
                    b.last_move = r.ReadUInt32();
                    b.last_combat = r.ReadUInt32();
                    b.supply = r.ReadByte();
                    b.fatigue = r.ReadByte();
                    b.morale = r.ReadByte();
                    b.heading = r.ReadByte();
                }
                else if (g is Brigade br)
                {
                    br.elements = r.ReadByte();
                    br.element = new VU_ID[br.elements];
                    for (int k = 0; k < br.elements; k++) br.element[k] = BlockReader.ReadVuId(r);
                }
            }
            else if (u is TaskForce t)
            {
                t.orders = r.ReadByte();
                t.supply = r.ReadByte();
            }
        }
    }

    /// <summary>Reads the teams of a .TEA block, one Team a team number.</summary>
    public class TeamFile
    {
        public Team[] teams;

        public TeamFile(byte[] contents, int version)
        {
            int count;
            using (var r = BlockReader.OpenBlock(contents, out count))
            {
                teams = new Team[count];
                for (int i = 0; i < count; i++)
                {
                    var t = new Team();
                    t.teamColor = r.ReadByte();
                    t.stance = r.ReadBytes(r.ReadByte());
                    t.teamMotto = Encoding.ASCII.GetString(r.ReadBytes(r.ReadByte()));
                    teams[i] = t;
                }
            }
        }
    }
}
