/*
 * Turns the numeric codes stored in campaign data into display text: entity domain, class and
 * type, waypoint actions, formations, orders, tactics and weapon categories. For several of these
 * tables it also turns the text back into the code. It formats campaign times, counted in
 * milliseconds, as day, hour, minute, second and millisecond text and parses such text back, and
 * it adds a few geometry and bit helpers. The only shared state is the instance fields: every time
 * method reads one or more of CampaignSeconds, CampaignMinutes, CampaignHours and CampaignDay, and
 * the constructor derives MAX_CAMP_ENTITIES once. No method needs another to have been called
 * first.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace F4Utils
{
	/// <summary>
	/// Apart from the double constants and the nested struct, every member is an instance member,
	/// so callers construct a CampLib. Each instance holds its own copies of the mutable public
	/// limit and time fields.
	/// </summary>
	public class CampLib
	{
		/// <summary>
		/// Campaign time is counted in milliseconds: 1000 per second, 60 × 1000 per minute, 60 ×
		/// 60000 per hour. These are public mutable fields, so changing one on an instance changes
		/// every time conversion made through that instance.
		/// </summary>
		public int CampaignSeconds = 1000;
		public int CampaignMinutes = 60000;
		/// <summary>
		/// The formatters (GetTimeDay, GetTime, GetHour and the rest) derive everything from this
		/// one field. They divide the time by it to get fractional hours and take minutes and
		/// seconds from the fractional remainder.
		/// </summary>
		public int CampaignHours = 3600000;
		/// <summary>
		/// Only the parsers TimeToInteger and TimesToInteger use CampaignDay. The formatters count
		/// days by subtracting 24 from whole hours instead, so the two directions agree only while
		/// CampaignDay stays 24 × CampaignHours (24 × 3600000 = 86400000).
		/// </summary>
		public int CampaignDay = 86400000;

		public int TOD_SUNUP = 300;
		public int TOD_SUNDOWN = 1260;
		public int TOD_NIGHT = 1;
		public int TOD_DAWNDUSK = 2;
		public int TOD_DAY = 3;

		/// <summary>
		/// Equals uint.MaxValue (2^32 − 1), the largest value the uint time arguments of the
		/// formatters can hold. It is stored as a long because it exceeds int.MaxValue.
		/// </summary>
		public long INFINITE_TIME = 4294967295;

		public int VEHICLES_PER_UNIT = 16;
		public int FEATURES_PER_OBJ = 32;
		public int MAXIMUM_ROLES = 16;
		public int MAXIMUM_OBJTYPES = 32;
		public int MAXIMUM_WEAPTYPES = 600;
		public int MAX_UNIT_CHILDREN = 5;
		public int MAX_FEAT_DEPEND = 5;
		/// <summary>
		/// The constructor adds this to MAX_NUMBER_OF_UNITS and MAX_NUMBER_OF_VOLITILE_UNITS to get
		/// MAX_CAMP_ENTITIES. Changing any of the three after construction does not update that
		/// sum.
		/// </summary>
		public int MAX_NUMBER_OF_OBJECTIVES = 8000;
		public int MAX_NUMBER_OF_UNITS = 4000;
		public int MAX_NUMBER_OF_VOLITILE_UNITS = 16000;
		/// <summary>
		/// Left at 0 by its declaration and filled in only by the constructor, so it is valid only
		/// on a constructed instance.
		/// </summary>
		public int MAX_CAMP_ENTITIES;
		public int MONOMODE_OFF = 0;
		public int MONOMODE_TEXT = 1;
		public int MONOMODE_MAP = 2;

		public int HARDPOINT_MAX = 16;

		public int MAX_WEAPONS_IN_LIST = 64;

		/// <summary>
		/// Unit conversions used by the planner: 1 NM = 1.852 km, 1 m = 3.28084 ft (so 1 km =
		/// 3280.84 ft), 1 kt = 1.68781 ft/s, and degrees to radians. They are constants, so they are
		/// reached both through an instance (L.FEET_PER_KM) and through the class name.
		/// </summary>
		public const double NM_TO_KM = 1.852;
		public const double FEET_PER_METER = 3.28084;
		/// <summary>
		/// Alias of FEET_PER_METER, just as KM_TO_FT aliases FEET_PER_KM, so either name of a pair
		/// gives the same number.
		/// </summary>
		public const double METERS_TO_FT = FEET_PER_METER;
		/// <summary>
		/// FEET_PER_METER × 1000: 3.28084 × 1000 = 3280.84.
		/// </summary>
		public const double FEET_PER_KM = 3280.84;
		public const double KM_TO_FT = FEET_PER_KM;
		public const double KNOTS_TO_FTPSEC = 1.68781;
		/// <summary>
		/// Multiplying degrees by DTR gives radians, and dividing radians by it gives degrees, as
		/// GetBearingFeet does. Example: 180 × DTR = π.
		/// </summary>
		public const double DTR = Math.PI / 180.0;

		/// <summary>
		/// A point or vector in sim feet (x north, y east, z down).
		/// </summary>
		public struct Dvector3
		{
			public double x;
			public double y;
			public double z;
		}

		/// <summary>
		/// Straight distance in feet between two points given in feet. Example: (0,0) to (300,400)
		/// gives 500.
		/// </summary>
		public double GetDistFeet(double x1, double y1, double x2, double y2)
		{
			// Plain two-dimensional Pythagorean distance, in whatever unit the inputs share. The
			// argument order does not matter because each difference is squared.
			return Math.Sqrt((x2 - x1) * (x2 - x1) + (y2 - y1) * (y2 - y1));
		}

		/// <summary>
		/// True bearing in degrees (0 to below 360) from point 1 to point 2. Each point is given as
		/// (y = feet east, x = feet north). Example: due east gives 90.
		/// </summary>
		public double GetBearingFeet(double y1, double x1, double y2, double x2)
		{
			// Atan2 takes the east difference first and the north difference second, so the angle
			// is measured clockwise from north and not counter-clockwise from the x axis. The
			// radian result, −π to π, divided by DTR gives −180 to 180 degrees. Example: due west
			// is Atan2(−1, 0) = −90.
			double brg = Math.Atan2(y2 - y1, x2 - x1) / DTR;
			// Negative bearings are shifted into 0..360, so −90 becomes 270. When both points
			// coincide, Atan2(0, 0) is 0 and the bearing is 0.
			if (brg < 0)
				brg += 360.0;
			return brg;
		}

		/// <summary>
		/// Text for a formation spacing step (-8 to +7; 0 is the standard spacing): below 0
		/// "Close", 0 "Normal", above 0 "Wide". Values out of range give "".
		/// </summary>
		public string SpacingString(int Spacing)
		{
			// The range test runs before the sign tests, so −9 gives "" rather than "Close", and 8
			// gives "" rather than "Wide".
			if (Spacing < -8 || Spacing > 7)
				return "";
			if (Spacing < 0)
				return "Close";
			if (Spacing == 0)
				return "Normal";
			return "Wide";
		}

		public CampLib()
		{
			// checked makes an int overflow throw OverflowException instead of wrapping. With the
			// default limits the sum is 8000 + 4000 + 16000 = 28000.
			MAX_CAMP_ENTITIES = checked(MAX_NUMBER_OF_OBJECTIVES + MAX_NUMBER_OF_UNITS + MAX_NUMBER_OF_VOLITILE_UNITS);
		}

		/// <summary>
		/// Domain codes 1..7 have names; 0 and anything above 7 fall to "Unknown". TypeToString and
		/// TypeToInteger switch on the same domain numbers, for example 3 for the land tables and 4
		/// for the sea tables.
		/// </summary>
		public string DomainToString(byte Domain)
		{
			string strReturn = "";

			switch (Domain)
			{
				case 1:
					strReturn = "Abstract";
					break;
				case 2:
					strReturn = "Air";
					break;
				case 3:
					strReturn = "Land";
					break;
				case 4:
					strReturn = "Sea";
					break;
				case 5:
					strReturn = "Space";
					break;
				case 6:
					strReturn = "UnderGround";
					break;
				case 7:
					strReturn = "UnderSea";
					break;
				default:
					strReturn = "Unknown";
					break;
			}
			return strReturn;
		}
		/// <summary>
		/// Class codes run 0..13, and any other value gives "Unknown". The class numbers
		/// TypeToString switches on map to names here: 2 Feature, 4 Objective, 5 SFX, 6 Unit, 7
		/// Vehicle, 8 Weapon, 9 Weather.
		/// </summary>
		public string ClassToString(byte EClass)
		{
			string strReturn = "";

			switch (EClass)
			{
				case 0:
					strReturn = "Abstract";
					break;
				case 1:
					strReturn = "Animal";
					break;
				case 2:
					strReturn = "Feature";
					break;
				case 3:
					strReturn = "Manager";
					break;
				case 4:
					strReturn = "Objective";
					break;
				case 5:
					strReturn = "SFX";
					break;
				case 6:
					strReturn = "Unit";
					break;
				case 7:
					strReturn = "Vehicle";
					break;
				case 8:
					strReturn = "Weapon";
					break;
				case 9:
					strReturn = "Weather";
					break;
				case 10:
					strReturn = "Session";
					break;
				case 11:
					strReturn = "Game";
					break;
				case 12:
					strReturn = "Group";
					break;
				case 13:
					strReturn = "Dialog";
					break;
				default:
					strReturn = "Unknown";
					break;
			}
			return strReturn;
		}
		/// <summary>
		/// A type code means something only within its domain and class, so the lookup nests three
		/// switches: domain, then class, then type. Example: (3, 4, 8) gives "City" while (3, 2, 8)
		/// gives "City Hall". Classes with no table return the raw type number as text.
		/// </summary>
		public string TypeToString(byte Domain, byte EClass, byte Type)
		{
			string strReturn = "";

			// Domain 0 gives "0" for every class and type. Domains above 7 match no branch, so the
			// initial empty string is returned.
			if (Domain == 0)
			{
				strReturn = "0";
			}
			else if (Domain == 1)
			{
				switch (EClass)
				{
					case 8:
						// This inner switch has no default, so a weapon type outside 1..5 returns
						// "" rather than its number. The same holds for the other inner switches
						// that lack a default.
						switch (Type)
						{
							case 1:
								strReturn = "Nothing";
								break;
							case 2:
								strReturn = "MineSweep";
								break;
							case 3:
								strReturn = "Gun";
								break;
							case 4:
								strReturn = "Rack";
								break;
							case 5:
								strReturn = "Launcher";
								break;
						}
						break;
					default:
						strReturn = Type.ToString();
						break;
				}
			}
			else if (Domain == 2)
			{
				switch (EClass)
				{
					// Class 5 in domain 2 always gives the number text. TypeToInteger returns −1
					// for this class whatever the text.
					case 5:
						strReturn = Type.ToString();
						break;
					case 6:
						// Unit types 1..3 only; with no default, 4 and above return "".
						switch (Type)
						{
							case 1:
								strReturn = "Flight";
								break;
							case 2:
								strReturn = "Package";
								break;
							case 3:
								strReturn = "Squadron";
								break;
						}
						break;
					// Air vehicle types 1..8; any other type falls to its number text through the
					// default.
					case 7:
						switch (Type)
						{
							case 1:
								strReturn = "Airplane";
								break;
							case 2:
								strReturn = "Bomb";
								break;
							case 3:
								strReturn = "Electronics";
								break;
							case 4:
								strReturn = "Fuel_Tank";
								break;
							case 5:
								strReturn = "Helicopter";
								break;
							case 6:
								strReturn = "Missile";
								break;
							case 7:
								strReturn = "Recon";
								break;
							case 8:
								strReturn = "Rocket";
								break;
							default:
								strReturn = Type.ToString();
								break;
						}
						break;
					case 9:
						switch (Type)
						{
							case 1:
								strReturn = "Cloud";
								break;
						}
						break;
					default:
						strReturn = Type.ToString();
						break;
				}
			}
			else if (Domain == 3)
			{
				switch (EClass)
				{
					// Feature types 1..67 with no entry for 65, so 65 and anything above 67 come
					// back as their number text.
					case 2:
						switch (Type)
						{
							case 1:
								strReturn = "Nothing";
								break;
							case 2:
								strReturn = "Ctrl Tower";
								break;
							case 3:
								strReturn = "Barn";
								break;
							case 4:
								strReturn = "Bunker";
								break;
							case 5:
								strReturn = "Bush";
								break;
							case 6:
								strReturn = "Factorys";
								break;
							case 7:
								strReturn = "Church";
								break;
							case 8:
								strReturn = "City Hall";
								break;
							case 9:
								strReturn = "Dock";
								break;
							case 10:
								strReturn = "Depot";
								break;
							case 11:
								strReturn = "Runway";
								break;
							case 12:
								strReturn = "Warehouse";
								break;
							case 13:
								strReturn = "Helipad";
								break;
							case 14:
								strReturn = "Fuel Tanks";
								break;
							case 15:
								strReturn = "Nuke Plant";
								break;
							case 16:
								strReturn = "Bridges";
								break;
							case 17:
								strReturn = "Pier";
								break;
							case 18:
								strReturn = "PPole";
								break;
							case 19:
								strReturn = "Shop";
								break;
							case 20:
								strReturn = "PTower";
								break;
							case 21:
								strReturn = "Apartment";
								break;
							case 22:
								strReturn = "House";
								break;
							case 23:
								strReturn = "PPlant";
								break;
							case 24:
								strReturn = "Taxi Sign";
								break;
							case 25:
								strReturn = "Nav Beacon";
								break;
							case 26:
								strReturn = "Radar Site";
								break;
							case 27:
								strReturn = "Craters";
								break;
							case 28:
								strReturn = "Radars";
								break;
							case 29:
								strReturn = "RTower";
								break;
							case 30:
								strReturn = "Taxiway";
								break;
							case 31:
								strReturn = "Rail Terminals";
								break;
							case 32:
								strReturn = "Refinery";
								break;
							case 33:
								strReturn = "SAM";
								break;
							case 34:
								strReturn = "SHED";
								break;
							case 35:
								strReturn = "Barraks";
								break;
							case 36:
								strReturn = "Tree";
								break;
							case 37:
								strReturn = "WTower";
								break;
							case 38:
								strReturn = "TwnHall";
								break;
							case 39:
								strReturn = "Terminal";
								break;
							case 40:
								strReturn = "Shrine";
								break;
							case 41:
								strReturn = "Park";
								break;
							case 42:
								strReturn = "Off Block";
								break;
							case 43:
								strReturn = "TVSTN";
								break;
							case 44:
								strReturn = "Hotel";
								break;
							case 45:
								strReturn = "Hanger";
								break;
							case 46:
								strReturn = "Lights";
								break;
							case 47:
								strReturn = "VASI";
								break;
							case 48:
								strReturn = "Tank";
								break;
							case 49:
								strReturn = "Fence";
								break;
							case 50:
								strReturn = "Parking Lot";
								break;
							case 51:
								strReturn = "Smoke Stack";
								break;
							case 52:
								strReturn = "Building";
								break;
							case 53:
								strReturn = "Cool Twr";
								break;
							case 54:
								strReturn = "Cont Dome";
								break;
							case 55:
								strReturn = "Guard House";
								break;
							case 56:
								strReturn = "Transformer";
								break;
							case 57:
								strReturn = "Ammo Dump";
								break;
							case 58:
								strReturn = "Art Site";
								break;
							case 59:
								strReturn = "Office";
								break;
							case 60:
								strReturn = "Chem Plant";
								break;
							case 61:
								strReturn = "Tower";
								break;
							case 62:
								strReturn = "Hospital";
								break;
							case 63:
								strReturn = "ShopBlk";
								break;
							case 64:
								strReturn = "Runway Num";
								break;
							case 66:
								strReturn = "Stadium";
								break;
							case 67:
								strReturn = "Monument";
								break;
							default:
								strReturn = Type.ToString();
								break;
						}
						break;
					// Objective types 1..31. There is no default, so any other type returns "".
					case 4:
						switch (Type)
						{
							case 1:
								strReturn = "Airbase";
								break;
							case 2:
								strReturn = "AirStrip";
								break;
							case 3:
								strReturn = "ArmyBase";
								break;
							case 4:
								strReturn = "Beach";
								break;
							case 5:
								strReturn = "Border";
								break;
							case 6:
								strReturn = "Bridge";
								break;
							case 7:
								strReturn = "Chemical";
								break;
							case 8:
								strReturn = "City";
								break;
							case 9:
								strReturn = "Com Control";
								break;
							case 10:
								strReturn = "Depot";
								break;
							case 11:
								strReturn = "Factory";
								break;
							case 12:
								strReturn = "Ford";
								break;
							case 13:
								strReturn = "Fortification";
								break;
							case 14:
								strReturn = "Hill Top";
								break;
							case 15:
								strReturn = "Intersect";
								break;
							case 16:
								strReturn = "Nav Beacon";
								break;
							case 17:
								strReturn = "Nuclear";
								break;
							case 18:
								strReturn = "Pass";
								break;
							case 19:
								strReturn = "Port";
								break;
							case 20:
								strReturn = "Power Plant";
								break;
							case 21:
								strReturn = "Radar";
								break;
							case 22:
								strReturn = "Radio Tower";
								break;
							case 23:
								strReturn = "Rail Terminal";
								break;
							case 24:
								strReturn = "Railroad";
								break;
							case 25:
								strReturn = "Refinery";
								break;
							case 26:
								strReturn = "Road";
								break;
							case 27:
								strReturn = "Sea";
								break;
							case 28:
								strReturn = "Town";
								break;
							case 29:
								strReturn = "Village";
								break;
							case 30:
								strReturn = "Harts";
								break;
							case 31:
								strReturn = "SAM Site";
								break;
						}
						break;
					// Land units: 1 and 2 only; other types return "".
					case 6:
						switch (Type)
						{
							case 1:
								strReturn = "Battalion";
								break;
							case 2:
								strReturn = "Brigade";
								break;
						}

						break;
					// Land vehicle types 1..4; others give their number text.
					case 7:
						switch (Type)
						{
							case 1:
								strReturn = "Foot";
								break;
							case 2:
								strReturn = "Towed";
								break;
							case 3:
								strReturn = "Tracked";
								break;
							case 4:
								strReturn = "Wheeled";
								break;
							default:
								strReturn = Type.ToString();
								break;
						}
						break;
					default:
						strReturn = Type.ToString();
						break;
				}
			}
			else if (Domain == 4)
			{
				// Sea domain: class 6 knows only type 1 and class 7 types 1..14. Unlisted types in
				// those two classes return "", and other classes give the number.
				switch (EClass)
				{
					case 6:
						switch (Type)
						{
							case 1:
								strReturn = "TaskForce";
								break;
						}
						break;
					case 7:
						switch (Type)
						{
							case 1:
								strReturn = "Assault";
								break;
							case 2:
								strReturn = "Boat";
								break;
							case 3:
								strReturn = "Buoy";
								break;
							case 4:
								strReturn = "CapitalShip";
								break;
							case 5:
								strReturn = "Cargo";
								break;
							case 6:
								strReturn = "Cruiser";
								break;
							case 7:
								strReturn = "DepthCharge";
								break;
							case 8:
								strReturn = "Destroyer";
								break;
							case 9:
								strReturn = "Frigate";
								break;
							case 10:
								strReturn = "Patrol";
								break;
							case 11:
								strReturn = "Raft";
								break;
							case 12:
								strReturn = "Ship";
								break;
							case 13:
								strReturn = "Tanker";
								break;
							case 14:
								strReturn = "Torpedo";
								break;
						}
						break;
					default:
						strReturn = Type.ToString();
						break;
				}
			}
			else if (Domain == 5)
			{
				switch (EClass)
				{
					case 6:
						switch (Type)
						{
							case 1:
								strReturn = "Flying_Eye";
								break;
						}
						break;
					default:
						strReturn = Type.ToString();
						break;
				}
			}
			else if (Domain == 6)
			{
				// Domain 6 has no tables at all, so every class and type returns the type number
				// as text.
				strReturn = Type.ToString();
			}
			else if (Domain == 7)
			{
				// Domain 7 knows only type 1 in classes 6 and 7. Other types in those classes give
				// "", and other classes give the number.
				switch (EClass)
				{
					case 6:
						switch (Type)
						{
							case 1:
								strReturn = "Wolfpack";
								break;
						}
						break;
					case 7:
						switch (Type)
						{
							case 1:
								strReturn = "Submarine";
								break;
						}
						break;
					default:
						strReturn = Type.ToString();
						break;
				}
			}

			return strReturn;
		}
		/// <summary>
		/// Reverse of TypeToString: the same nesting and the same numbers, matched by exact,
		/// case-sensitive name. Any unmatched name or class gives −1. Each branch builds text with
		/// Conversion.Str, which puts a space before non-negative numbers (Str(5) is " 5").
		/// Conversions.ToInteger at the end turns that text back into the number.
		/// </summary>
		public int TypeToInteger(byte Domain, byte EClass, string Type)
		{
			string rString = "";

			// Domain 0 gives 0 whatever the class or name, matching TypeToString's "0".
			if (Domain == 0)
			{
				rString = Conversion.Str(0);
			}
			else if (Domain == 1)
			{
				switch (EClass)
				{
					case 8:
						switch (Type)
						{
							case "Nothing":
								rString = Conversion.Str(1);
								break;
							case "MineSweep":
								rString = Conversion.Str(2);
								break;
							case "Gun":
								rString = Conversion.Str(3);
								break;
							case "Rack":
								rString = Conversion.Str(4);
								break;
							case "Launcher":
								rString = Conversion.Str(5);
								break;
							default:
								rString = Conversion.Str(-1);
								break;
						}
						break;
					default:
						rString = Conversion.Str(-1);
						break;
				}
			}
			else if (Domain == 2)
			{
				switch (EClass)
				{
					case 5:
						rString = Conversion.Str(-1);
						break;
					case 6:
						switch (Type)
						{
							case "Flight":
								rString = Conversion.Str(1);
								break;
							case "Package":
								rString = Conversion.Str(2);
								break;
							case "Squadron":
								rString = Conversion.Str(3);
								break;
							default:
								rString = Conversion.Str(-1);
								break;
						}
						break;
					case 7:
						switch (Type)
						{
							case "Airplane":
								rString = Conversion.Str(1);
								break;
							case "Bomb":
								rString = Conversion.Str(2);
								break;
							case "Electronics":
								rString = Conversion.Str(3);
								break;
							case "Fuel_Tank":
								rString = Conversion.Str(4);
								break;
							case "Helicopter":
								rString = Conversion.Str(5);
								break;
							case "Missile":
								rString = Conversion.Str(6);
								break;
							case "Recon":
								rString = Conversion.Str(7);
								break;
							case "Rocket":
								rString = Conversion.Str(8);
								break;
							default:
								rString = Conversion.Str(-1);
								break;
						}
						break;
					case 9:
						switch (Type)
						{
							case "Cloud":
								rString = Conversion.Str(1);
								break;
							default:
								rString = Conversion.Str(-1);
								break;
						}
						break;
					default:
						rString = Conversion.Str(-1);
						break;
				}
			}
			else if (Domain == 3)
			{
				switch (EClass)
				{
					// One name can map to different codes in different classes. "Depot" is 10 in
					// both the feature and objective tables, but "Refinery" is 32 as a feature and
					// 25 as an objective, and "Nav Beacon" is 25 and 16.
					case 2:
						switch (Type)
						{
							case "Nothing":
								rString = Conversion.Str(1);
								break;
							case "Ctrl Tower":
								rString = Conversion.Str(2);
								break;
							case "Barn":
								rString = Conversion.Str(3);
								break;
							case "Bunker":
								rString = Conversion.Str(4);
								break;
							case "Bush":
								rString = Conversion.Str(5);
								break;
							case "Factorys":
								rString = Conversion.Str(6);
								break;
							case "Church":
								rString = Conversion.Str(7);
								break;
							case "City Hall":
								rString = Conversion.Str(8);
								break;
							case "Dock":
								rString = Conversion.Str(9);
								break;
							case "Depot":
								rString = Conversion.Str(10);
								break;
							case "Runway":
								rString = Conversion.Str(11);
								break;
							case "Warehouse":
								rString = Conversion.Str(12);
								break;
							case "Helipad":
								rString = Conversion.Str(13);
								break;
							case "Fuel Tanks":
								rString = Conversion.Str(14);
								break;
							case "Nuke Plant":
								rString = Conversion.Str(15);
								break;
							case "Bridges":
								rString = Conversion.Str(16);
								break;
							case "Pier":
								rString = Conversion.Str(17);
								break;
							case "PPole":
								rString = Conversion.Str(18);
								break;
							case "Shop":
								rString = Conversion.Str(19);
								break;
							case "PTower":
								rString = Conversion.Str(20);
								break;
							case "Apartment":
								rString = Conversion.Str(21);
								break;
							case "House":
								rString = Conversion.Str(22);
								break;
							case "PPlant":
								rString = Conversion.Str(23);
								break;
							case "Taxi Sign":
								rString = Conversion.Str(24);
								break;
							case "Nav Beacon":
								rString = Conversion.Str(25);
								break;
							case "Radar Site":
								rString = Conversion.Str(26);
								break;
							case "Craters":
								rString = Conversion.Str(27);
								break;
							case "Radars":
								rString = Conversion.Str(28);
								break;
							case "RTower":
								rString = Conversion.Str(29);
								break;
							case "Taxiway":
								rString = Conversion.Str(30);
								break;
							case "Rail Terminals":
								rString = Conversion.Str(31);
								break;
							case "Refinery":
								rString = Conversion.Str(32);
								break;
							case "SAM":
								rString = Conversion.Str(33);
								break;
							case "SHED":
								rString = Conversion.Str(34);
								break;
							case "Barraks":
								rString = Conversion.Str(35);
								break;
							case "Tree":
								rString = Conversion.Str(36);
								break;
							case "WTower":
								rString = Conversion.Str(37);
								break;
							case "TwnHall":
								rString = Conversion.Str(38);
								break;
							case "Terminal":
								rString = Conversion.Str(39);
								break;
							case "Shrine":
								rString = Conversion.Str(40);
								break;
							case "Park":
								rString = Conversion.Str(41);
								break;
							case "Off Block":
								rString = Conversion.Str(42);
								break;
							case "TVSTN":
								rString = Conversion.Str(43);
								break;
							case "Hotel":
								rString = Conversion.Str(44);
								break;
							case "Hanger":
								rString = Conversion.Str(45);
								break;
							case "Lights":
								rString = Conversion.Str(46);
								break;
							case "VASI":
								rString = Conversion.Str(47);
								break;
							case "Tank":
								rString = Conversion.Str(48);
								break;
							case "Fence":
								rString = Conversion.Str(49);
								break;
							case "Parking Lot":
								rString = Conversion.Str(50);
								break;
							case "Smoke Stack":
								rString = Conversion.Str(51);
								break;
							case "Building":
								rString = Conversion.Str(52);
								break;
							case "Cool Twr":
								rString = Conversion.Str(53);
								break;
							case "Cont Dome":
								rString = Conversion.Str(54);
								break;
							case "Guard House":
								rString = Conversion.Str(55);
								break;
							case "Transformer":
								rString = Conversion.Str(56);
								break;
							case "Ammo Dump":
								rString = Conversion.Str(57);
								break;
							case "Art Site":
								rString = Conversion.Str(58);
								break;
							case "Office":
								rString = Conversion.Str(59);
								break;
							case "Chem Plant":
								rString = Conversion.Str(60);
								break;
							case "Tower":
								rString = Conversion.Str(61);
								break;
							case "Hospital":
								rString = Conversion.Str(62);
								break;
							case "ShopBlk":
								rString = Conversion.Str(63);
								break;
							case "Runway Num":
								rString = Conversion.Str(64);
								break;
							// The codes jump from 64 to 66, so no name maps to 65, the same gap
							// TypeToString has.
							case "Stadium":
								rString = Conversion.Str(66);
								break;
							case "Monument":
								rString = Conversion.Str(67);
								break;
							default:
								rString = Conversion.Str(-1);
								break;
						}
						break;
					case 4:
						switch (Type)
						{
							case "Airbase":
								rString = Conversion.Str(1);
								break;
							case "AirStrip":
								rString = Conversion.Str(2);
								break;
							case "ArmyBase":
								rString = Conversion.Str(3);
								break;
							case "Beach":
								rString = Conversion.Str(4);
								break;
							case "Border":
								rString = Conversion.Str(5);
								break;
							case "Bridge":
								rString = Conversion.Str(6);
								break;
							case "Chemical":
								rString = Conversion.Str(7);
								break;
							case "City":
								rString = Conversion.Str(8);
								break;
							case "Com Control":
								rString = Conversion.Str(9);
								break;
							case "Depot":
								rString = Conversion.Str(10);
								break;
							case "Factory":
								rString = Conversion.Str(11);
								break;
							case "Ford":
								rString = Conversion.Str(12);
								break;
							case "Fortification":
								rString = Conversion.Str(13);
								break;
							case "Hill Top":
								rString = Conversion.Str(14);
								break;
							case "Intersect":
								rString = Conversion.Str(15);
								break;
							case "Nav Beacon":
								rString = Conversion.Str(16);
								break;
							case "Nuclear":
								rString = Conversion.Str(17);
								break;
							case "Pass":
								rString = Conversion.Str(18);
								break;
							case "Port":
								rString = Conversion.Str(19);
								break;
							case "Power Plant":
								rString = Conversion.Str(20);
								break;
							case "Radar":
								rString = Conversion.Str(21);
								break;
							case "Radio Tower":
								rString = Conversion.Str(22);
								break;
							case "Rail Terminal":
								rString = Conversion.Str(23);
								break;
							case "Railroad":
								rString = Conversion.Str(24);
								break;
							case "Refinery":
								rString = Conversion.Str(25);
								break;
							case "Road":
								rString = Conversion.Str(26);
								break;
							case "Sea":
								rString = Conversion.Str(27);
								break;
							case "Town":
								rString = Conversion.Str(28);
								break;
							case "Village":
								rString = Conversion.Str(29);
								break;
							case "Harts":
								rString = Conversion.Str(30);
								break;
							case "SAM Site":
								rString = Conversion.Str(31);
								break;
							default:
								rString = Conversion.Str(-1);
								break;
						}
						break;
					case 6:
						switch (Type)
						{
							case "Battalion":
								rString = Conversion.Str(1);
								break;
							case "Brigade":
								rString = Conversion.Str(2);
								break;
							default:
								rString = Conversion.Str(-1);
								break;
						}
						break;
					case 7:
						switch (Type)
						{
							case "Foot":
								rString = Conversion.Str(1);
								break;
							case "Towed":
								rString = Conversion.Str(2);
								break;
							case "Tracked":
								rString = Conversion.Str(3);
								break;
							case "Wheeled":
								rString = Conversion.Str(4);
								break;
							default:
								rString = Conversion.Str(-1);
								break;
						}
						break;
					default:
						rString = Conversion.Str(-1);
						break;
				}
			}
			else if (Domain == 4)
			{
				switch (EClass)
				{
					case 6:
						switch (Type)
						{
							case "TaskForce":
								rString = Conversion.Str(1);
								break;
							default:
								rString = Conversion.Str(-1);
								break;
						}
						break;
					case 7:
						switch (Type)
						{
							case "Assault":
								rString = Conversion.Str(1);
								break;
							case "Boat":
								rString = Conversion.Str(2);
								break;
							case "Buoy":
								rString = Conversion.Str(3);
								break;
							case "CapitalShip":
								rString = Conversion.Str(4);
								break;
							case "Cargo":
								rString = Conversion.Str(5);
								break;
							case "Cruiser":
								rString = Conversion.Str(6);
								break;
							case "DepthCharge":
								rString = Conversion.Str(7);
								break;
							case "Destroyer":
								rString = Conversion.Str(8);
								break;
							case "Frigate":
								rString = Conversion.Str(9);
								break;
							case "Patrol":
								rString = Conversion.Str(10);
								break;
							case "Raft":
								rString = Conversion.Str(11);
								break;
							case "Ship":
								rString = Conversion.Str(12);
								break;
							case "Tanker":
								rString = Conversion.Str(13);
								break;
							case "Torpedo":
								rString = Conversion.Str(14);
								break;
							default:
								rString = Conversion.Str(-1);
								break;
						}
						break;
					default:
						rString = Conversion.Str(-1);
						break;
				}
			}
			else if (Domain == 5)
			{
				switch (EClass)
				{
					case 6:
						switch (Type)
						{
							case "Flying_Eye":
								rString = Conversion.Str(1);
								break;
							default:
								rString = Conversion.Str(-1);
								break;
						}
						break;
					default:
						rString = Conversion.Str(-1);
						break;
				}
			}
			else if (Domain == 6)
			{
				// Domain 6 always gives −1, even for the number text TypeToString returns for it,
				// so "3" here parses to −1 and not 3.
				rString = Conversion.Str(-1);
			}
			else if (Domain == 7)
			{
				switch (EClass)
				{
					case 6:
						switch (Type)
						{
							case "Wolfpack":
								rString = Conversion.Str(1);
								break;
							default:
								rString = Conversion.Str(-1);
								break;
						}
						break;
					case 7:
						switch (Type)
						{
							case "Submarine":
								rString = Conversion.Str(1);
								break;
							default:
								rString = Conversion.Str(-1);
								break;
						}
						break;
					default:
						rString = Conversion.Str(-1);
						break;
				}
			}

			return Conversions.ToInteger(rString);
		}
		/// <summary>
		/// A few listed visual type numbers get a name; any other number comes back as its own
		/// decimal text, with the leading space Str adds to non-negative numbers trimmed off. The
		/// return type is object, but the value is always a string.
		/// </summary>
		public object VisTypeToString(int Nr)
		{
			string strReturn = "";

			switch (Nr)
			{
				case 105:
					strReturn = "DNTRUK1";
					break;
				case 106:
					strReturn = "DNTRUK2";
					break;
				case 107:
					strReturn = "DTRUCK1";
					break;
				case 108:
					strReturn = "DTANK1";
					break;
				case 113:
					strReturn = "DLNCHR";
					break;
				case 127:
					strReturn = "CRATER2";
					break;
				case 128:
					strReturn = "CRATER3";
					break;
				case 129:
					strReturn = "CRATER4";
					break;
				case 532:
					strReturn = "FOOT_SQUAD";
					break;
				case 556:
					strReturn = "GUYDIE";
					break;
				default:
					strReturn = Conversion.Str(Nr).Trim();
					break;
			}
			return strReturn;
		}
		/// <summary>
		/// Values 0..4 are named; any other byte becomes its trimmed number text. The value is
		/// returned as an object that holds a string.
		/// </summary>
		public object ModeToString(byte Value)
		{
			string strReturn;

			switch (Value)
			{
				case 0:
					strReturn = "NORMAL";
					break;
				case 1:
					strReturn = "CRIMSON";
					break;
				case 2:
					strReturn = "SHARK";
					break;
				case 3:
					strReturn = "VIPER";
					break;
				case 4:
					strReturn = "TIGER";
					break;
				default:
					strReturn = Conversion.Str(Value).Trim();
					break;
			}
			return strReturn;
		}
		/// <summary>
		/// Codes 0..6 are named, with 0 as "Unknown". There is no default, so 7 and above return
		/// "".
		/// </summary>
		public string FtypeToString(byte Value)
		{
			string strReturn = "";

			switch (Value)
			{
				case 0:
					strReturn = "Unknown";
					break;
				case 1:
					strReturn = "Feature";
					break;
				case 2:
					strReturn = "SFX";
					break;
				case 3:
					strReturn = "Objective";
					break;
				case 4:
					strReturn = "Unit";
					break;
				case 5:
					strReturn = "Vehicle";
					break;
				case 6:
					strReturn = "Weapon";
					break;
			}
			return strReturn;
		}
		/// <summary>
		/// Codes 0..3 are named; every other value becomes "Unknown".
		/// </summary>
		public string WpndomainToString(byte Value)
		{
			string strReturn = "";

			switch (Value)
			{
				case 0:
					strReturn = "Air Weapon";
					break;
				case 1:
					strReturn = "Ground Weapon";
					break;
				case 2:
					strReturn = "Air/Ground Weapon";
					break;
				case 3:
					strReturn = "Not Weapon";
					break;
				default:
					strReturn = "Unknown";
					break;
			}
			return strReturn;
		}
		/// <summary>
		/// Codes 0..10 are named; any other value falls through and returns "".
		/// </summary>
		public string WpnclassToString(byte Value)
		{
			string strReturn = "";

			switch (Value)
			{
				case 0:
					strReturn = "Air to Air";
					break;
				case 1:
					strReturn = "Rocket";
					break;
				case 2:
					strReturn = "Dumb Bomb";
					break;
				case 3:
					strReturn = "Gun";
					break;
				case 4:
					strReturn = "ALQ-131";
					break;
				case 5:
					strReturn = "Fuel Tank";
					break;
				case 6:
					strReturn = "Air to Ground";
					break;
				case 7:
					strReturn = "HARM";
					break;
				case 8:
					strReturn = "SAM";
					break;
				case 9:
					strReturn = "GBU";
					break;
				case 10:
					strReturn = "Recon";
					break;
			}
			return strReturn;
		}
		/// <summary>
		/// Codes 0..12 are named; any other value returns "".
		/// </summary>
		public string WpntypeToString(byte Value)
		{
			string strReturn = "";

			switch (Value)
			{
				case 0:
					strReturn = "Gun/Tank";
					break;
				case 1:
					strReturn = "IR AAM";
					break;
				case 2:
					strReturn = "Radar AAM";
					break;
				case 3:
					strReturn = "HARM/AGM";
					break;
				case 4:
					strReturn = "Optical";
					break;
				case 5:
					strReturn = "Mk82/Anti Sea?";
					break;
				case 6:
					strReturn = "Dumb Bomb";
					break;
				case 7:
					strReturn = "Laser";
					break;
				case 8:
					strReturn = "SAM";
					break;
				case 9:
					strReturn = "ALQ131/Rocket";
					break;
				case 10:
					strReturn = "Recon Pod";
					break;
				case 11:
					strReturn = "GPS";
					break;
				case 12:
					strReturn = "WCMD";
					break;
			}
			return strReturn;
		}
		/// <summary>
		/// FixName for a name held in a String (read from a file as text).
		/// </summary>
		public string FixName(string name)
		{
			// A null string becomes a null array, which the array overload turns into a null
			// result. Otherwise the characters are copied into a new array.
			return FixName(name == null ? null : name.ToCharArray());
		}

		/// <summary>
		/// Cuts a fixed-width, NUL-padded name at its first NUL: that character and every one after
		/// it become spaces, and the spaces are then trimmed. Example: {'F','-','1','6',0,'x',0}
		/// gives "F-16".
		/// </summary>
		public string FixName(char[] nameChars)
		{
			string strHold;

			// new string on a null char array yields "", so this test holds for both a null array
			// and an empty one, and either returns null.
			if (new string(nameChars) == new string((char[])null))
			{
				return null;
			}

			bool jump = false;

			string strReturn;

			byte[] bytChars = null;

			// Array.Resize on a null reference allocates a new array of the requested length, one
			// byte per input character.
			Array.Resize(ref bytChars, nameChars.Length);

			for (short i = (short)0; i <= (short)(nameChars.Length - 1); i++)
			{
				// The checked cast throws OverflowException whenever Strings.Asc returns a value
				// above 255.
				bytChars[i] = checked((byte)Strings.Asc(nameChars[i]));

				// Once a NUL has been seen, every later byte is forced to a space, so data after
				// the terminator never reaches the result.
				if (jump)
				{
					bytChars[i] = 0x20;
				}
				// This runs after the jump test, so it catches the first NUL itself. Any later NUL
				// was already turned into a space above.
				if (bytChars[i] == 0x0)
				{
					bytChars[i] = 0x20; // make char turn into space
					jump = true; // set so all other chars in name are spaces
				}
			}

			// The bytes are decoded with Encoding.Default, so characters above 127 depend on which
			// encoding that is at run time.
			strHold = System.Text.Encoding.Default.GetString(bytChars, 0, bytChars.Length);

			// Strings.Trim removes leading and trailing spaces, including the ones that replaced
			// the NUL padding.
			strReturn = Strings.Trim(strHold);

			return strReturn;
		}

		/// <summary>
		/// Flight waypoint actions −1..26 map to short labels; any other code gives "".
		/// ActionInteger maps these labels back.
		/// </summary>
		public string ActionString(int Action)
		{
			string strReturn;

			switch (Action)
			{
				case -1:
					strReturn = "Precision";
					break;
				case 0:
					strReturn = "Nav";
					break;
				case 1:
					strReturn = "TakeOff";
					break;
				case 2:
					strReturn = "Push";
					break;
				case 3:
					strReturn = "Split";
					break;
				case 4:
					strReturn = "Refuel";
					break;
				case 5:
					strReturn = "Rearm";
					break;
				case 6:
					strReturn = "PickUp";
					break;
				case 7:
					strReturn = "Land";
					break;
				case 8:
					strReturn = "Timing";
					break;
				case 9:
					strReturn = "CASCAP";
					break;
				case 10:
					strReturn = "Escort";
					break;
				case 11:
					strReturn = "Sweep";
					break;
				case 12:
					strReturn = "CAP";
					break;
				case 13:
					strReturn = "Intrcpt";
					break;
				case 14:
					strReturn = "GNDStrk";
					break;
				case 15:
					strReturn = "NAVStrk";
					break;
				case 16:
					strReturn = "S&D";
					break;
				case 17:
					strReturn = "Strike";
					break;
				case 18:
					strReturn = "Bomb";
					break;
				case 19:
					strReturn = "SEAD";
					break;
				case 20:
					strReturn = "ELINT";
					break;
				case 21:
					strReturn = "RECON";
					break;
				case 22:
					strReturn = "Rescue";
					break;
				case 23:
					strReturn = "ASW";
					break;
				case 24:
					strReturn = "Tanker";
					break;
				case 25:
					strReturn = "Airdrop";
					break;
				case 26:
					strReturn = "JAM";
					break;
				default:
					strReturn = "";
					break;
			}
			return strReturn;
		}
		/// <summary>
		/// Accepts the labels ActionString produces plus some alternate spellings, and several
		/// share a code: Assemble and Push are 2, CAS and Sweep are 11. Text that matches nothing,
		/// including "" and null, gives −1, because a switch on a null string matches no case here.
		/// </summary>
		public int ActionInteger(string Action)
		{
			int strReturn = -1;

			switch (Action)
			{
				case "":
					strReturn = int.Parse("-1");
					break;
				case "Precision":
					strReturn = int.Parse("-1");
					break;
				case "Nav":
					strReturn = 0;
					break;
				case "TakeOff":
					strReturn = 1;
					break;
				case "Assemble":
					strReturn = 2;
					break;
				case "Push":
					strReturn = 2;
					break;
				case "Split":
					strReturn = 3;
					break;
				case "PostAssmble":
					strReturn = 3;
					break;
				case "Refuel":
					strReturn = 4;
					break;
				case "Rearm":
					strReturn = 5;
					break;
				case "PickUp":
					strReturn = 6;
					break;
				case "Land":
					strReturn = 7;
					break;
				case "Timing":
					strReturn = 8;
					break;
				case "CASCAP":
					strReturn = 9;
					break;
				case "Escort":
					strReturn = 10;
					break;
				case "CAS":
					strReturn = 11;
					break;
				case "Sweep":
					strReturn = 11;
					break;
				case "CAP":
					strReturn = 12;
					break;
				case "Intercept":
					strReturn = 13;
					break;
				case "Intrcpt":
					strReturn = 13;
					break;
				case "GNDStrike":
					strReturn = 14;
					break;
				case "GNDStrk":
					strReturn = 14;
					break;
				case "NAVStrike":
					strReturn = 15;
					break;
				case "NAVStrk":
					strReturn = 15;
					break;
				case "SAD":
					strReturn = 16;
					break;
				case "S&D":
					strReturn = 16;
					break;
				case "Strike":
					strReturn = 17;
					break;
				case "Bomb":
					strReturn = 18;
					break;
				case "SEAD":
					strReturn = 19;
					break;
				case "ELINT":
					strReturn = 20;
					break;
				case "RECON":
					strReturn = 21;
					break;
				case "Rescue":
					strReturn = 22;
					break;
				case "ASW":
					strReturn = 23;
					break;
				case "Tanker":
					strReturn = 24;
					break;
				case "Airdrop":
					strReturn = 25;
					break;
				case "JAM":
					strReturn = 26;
					break;
			}
			return strReturn;
		}
		/// <summary>
		/// All-caps names for codes 0..26, 30 and 40..50. Codes 27..29, 31..39 and anything else
		/// return "". Codes 2 and 3 read ASSEMBLE and POSTASSEMBLE here, while ActionString gives
		/// Push and Split; ActionInteger accepts both spellings. The result is an object that holds
		/// a string.
		/// </summary>
		public object WpActionString(int Action)
		{
			string strReturn = "";

			switch (Action)
			{
				case 0:
					strReturn = "NOTHING";
					break;
				case 1:
					strReturn = "TAKEOFF";
					break;
				case 2:
					strReturn = "ASSEMBLE";
					break;
				case 3:
					strReturn = "POSTASSEMBLE";
					break;
				case 4:
					strReturn = "REFUEL";
					break;
				case 5:
					strReturn = "REARM";
					break;
				case 6:
					strReturn = "PICKUP";
					break;
				case 7:
					strReturn = "LAND";
					break;
				case 8:
					strReturn = "TIMING";
					break;
				case 9:
					strReturn = "CASCP";
					break;
				case 10:
					strReturn = "ESCORT";
					break;
				case 11:
					strReturn = "CA";
					break;
				case 12:
					strReturn = "CAP";
					break;
				case 13:
					strReturn = "INTERCEPT";
					break;
				case 14:
					strReturn = "GNDSTRIKE";
					break;
				case 15:
					strReturn = "NAVSTRIKE";
					break;
				case 16:
					strReturn = "SAD";
					break;
				case 17:
					strReturn = "STRIKE";
					break;
				case 18:
					strReturn = "BOMB";
					break;
				case 19:
					strReturn = "SEAD";
					break;
				case 20:
					strReturn = "ELINT";
					break;
				case 21:
					strReturn = "RECON";
					break;
				case 22:
					strReturn = "RESCUE";
					break;
				case 23:
					strReturn = "ASW";
					break;
				case 24:
					strReturn = "TANKER";
					break;
				case 25:
					strReturn = "AIRDROP";
					break;
				case 26:
					strReturn = "JAM";
					break;
				case 30:
					strReturn = "FAC";
					break;
				case 40:
					strReturn = "MOVEOPPOSED";
					break;
				case 41:
					strReturn = "MOVEUNOPPOSED";
					break;
				case 42:
					strReturn = "AIRBORNE";
					break;
				case 43:
					strReturn = "AMPHIBIOUS";
					break;
				case 44:
					strReturn = "DEFEND";
					break;
				case 45:
					strReturn = "REPAIR";
					break;
				case 46:
					strReturn = "RESERVE";
					break;
				case 47:
					strReturn = "AIRDEFENSE";
					break;
				case 48:
					strReturn = "FIRESUPPORT";
					break;
				case 49:
					strReturn = "SECURE";
					break;
				case 50:
					strReturn = "LAST";
					break;
			}
			return strReturn;
		}
		/// <summary>
		/// Formats a millisecond campaign time as "D, HH:MM:SS", with the day counted from 1.
		/// Example: 90061000 ms is 25.016944 h, which gives day 2, hour 1, minute 1 and second 1,
		/// so "2, 01:01:01".
		/// </summary>
		public string GetTimeDay(uint intTime)
		{
			int intReturn = 1;

			if (intTime < 0)
			{
				return "";
			}

			// Converting uint to double is exact, but the division is floating-point, so later
			// fractions can come out as 59.99999 instead of 60 or 16.99999 instead of 17, which
			// the later steps correct.
			double dubHours = (double)intTime/(double)CampaignHours;

			double dubMin;
			double dubSec;
			string strHour;

			// Conversion.Fix truncates toward zero to whole hours; Math.Round only turns the
			// already whole double into a value the int cast takes.
			int intHold = (int)System.Math.Round(Conversion.Fix(dubHours)); 
			int intHour = intHold;

			// Each full 24 hours adds one to the day counter, which started at 1, and leaves the
			// hour of day in 0..23. Even uint.MaxValue ms (about 1193 hours) needs only about 49
			// passes.
			while (intHour >= 24)
			{
				intHour -= 24;
				intReturn++;
			}

			// intHold still holds the full hour count, not the reduced hour of day, so this
			// subtraction leaves only the fraction of the current hour.
			dubMin = (dubHours - intHold) * 60;

			int intMin = (int)System.Math.Round(Conversion.Fix(dubMin));

			dubSec = (dubMin - intMin)*(double)60;
			// Floating-point error can leave a whole minute as 59.99999 seconds. That case is
			// carried into the next minute with zero seconds.
			if (dubSec > 59.9999)
			{
				intMin++;
				dubSec = 0;
			}

			// The same error can leave 16.99999 for 17 s; the 0.0001 added keeps it from
			// truncating to 16.
			int intSec = (int)System.Math.Round(Conversion.Fix(dubSec + 0.0001));

			// Single-digit fields get a leading zero. Str puts a space before non-negative
			// numbers, which is why each result is trimmed before it is joined.
			if (intHour < 10)
			{
				strHour = "0" + Conversion.Str(intHour).Trim();
			}
			else
			{
				strHour = Conversion.Str(intHour).Trim();
			}

			string strMin;

			if (intMin < 10)
			{
				strMin = "0" + Conversion.Str(intMin).Trim();
			}
			else
			{
				strMin = Conversion.Str(intMin).Trim();
			}

			string strSec;

			if (intSec < 10)
			{
				strSec = "0" + Conversion.Str(intSec).Trim();
			}
			else
			{
				strSec = Conversion.Str(intSec).Trim();
			}

			// The day number is not padded, so day 12 gives "12, …" and day 3 gives "3, …".
			string strReturn = Conversion.Str(intReturn).Trim() + ", " + strHour + ":" + strMin + ":" + strSec;

			return strReturn;
		}
		/// <summary>
		/// Same steps as GetTimeDay plus a fourth, three-digit millisecond field: "D,
		/// HH:MM:SS:mmm". Example: 1500 ms gives dubSec 1.5, intSec 1 and 500 ms, so "1,
		/// 00:00:01:500".
		/// </summary>
		public string GetTimeDaySolderaSec(uint intTime)
		{
			int intReturn = 1;

			if (intTime < 0)
			{
				return "";
			}

			double dubHours = (double)intTime/(double)CampaignHours;

			double dubMin;
			double dubSec;
			double dubSolderaSec;
			string strHour;

			int intHold = (int)System.Math.Round(Conversion.Fix(dubHours)); 
			int intHour = intHold;

			while (intHour >= 24)
			{
				intHour -= 24;
				intReturn++;
			}

			dubMin = (dubHours - intHold) * 60;

			int intMin = (int)System.Math.Round(Conversion.Fix(dubMin));

			dubSec = (dubMin - intMin)*(double)60;
			if (dubSec > 59.9999)
			{
				intMin++;
				dubSec = 0;
			}

			// Nudged by 0.0001 as in GetTimeDay, so 16.99999 seconds becomes 17.
			int intSec = (int)System.Math.Round(Conversion.Fix(dubSec + 0.0001));

			// The milliseconds are what is left of the seconds after the whole second is removed.
			// Because intSec may have been nudged up, 16.99999 − 17 leaves −0.01 × 1000 = −10
			// microseconds' worth, which rounds to 0.
			dubSolderaSec = (dubSec - intSec)*1000;

			// Rounded to the nearest millisecond. Math.Round uses banker's rounding by default, so
			// an exact .5 goes to the even neighbour.
			int intMS = (int)System.Math.Round(System.Math.Round(dubSolderaSec));

			if (intHour < 10)
			{
				strHour = "0" + Conversion.Str(intHour).Trim();
			}
			else
			{
				strHour = Conversion.Str(intHour).Trim();
			}

			string strMin;

			if (intMin < 10)
			{
				strMin = "0" + Conversion.Str(intMin).Trim();
			}
			else
			{
				strMin = Conversion.Str(intMin).Trim();
			}

			string strSec;
			string strSolderaSec;

			if (intSec < 10)
			{
				strSec = "0" + Conversion.Str(intSec).Trim();
			}
			else
			{
				strSec = Conversion.Str(intSec).Trim();
			}

			// Pads to three digits: 7 becomes "007" and 45 becomes "045"; 100 and above are used
			// as they are.
			if (intMS < 10)
			{
				strSolderaSec = "00" + Conversion.Str(intMS).Trim();
			}
			else if (intMS < 100 & intMS >= 10)
			{
				strSolderaSec = "0" + Conversion.Str(intMS).Trim();
			}
			else
			{
				strSolderaSec = Conversion.Str(intMS).Trim();
			}

			string strReturn = Conversion.Str(intReturn).Trim() + ", " + strHour + ":" + strMin + ":" + strSec + ":" + strSolderaSec;

			return strReturn;
		}
		/// <summary>
		/// Time of day only, "HH:MM:SS"; hours stay in 0..23.
		/// </summary>
		public string GetTime(uint intTime)
		{
			if (intTime < 0)
			{
				return "";
			}

			double dubHours = (double)intTime/(double)CampaignHours;

			double dubMin;
			double dubSec;
			string strHour;

			int intHold = (int)System.Math.Round(Conversion.Fix(dubHours));
			int intHour = intHold;

			// The day count is thrown away and only the hour within the day is kept. Example:
			// 90061000 ms gives "01:01:01".
			while (intHour >= 24)
			{
				intHour -= 24;
			}

			dubMin = (dubHours - (double)intHold) * 60;

			int intMin = (int)System.Math.Round(Conversion.Fix(dubMin));

			dubSec = (dubMin - intMin)*(double)60;
			if (dubSec > 59.9999)
			{
				intMin++;
				dubSec = 0;
			}

			int intSec = (int)System.Math.Round(Conversion.Fix(dubSec + 0.0001));

			if (intHour < 10)
			{
				strHour = "0" + Conversion.Str(intHour).Trim();
			}
			else
			{
				strHour = Conversion.Str(intHour).Trim();
			}

			string strMin;

			if (intMin < 10)
			{
				strMin = "0" + Conversion.Str(intMin).Trim();
			}
			else
			{
				strMin = Conversion.Str(intMin).Trim();
			}

			string strSec;

			if (intSec < 10)
			{
				strSec = "0" + Conversion.Str(intSec).Trim();
			}
			else
			{
				strSec = Conversion.Str(intSec).Trim();
			}

			string strReturn = strHour + ":" + strMin + ":" + strSec;

			return strReturn;
		}
		/// <summary>
		/// Only the minutes and seconds within the current hour, as "MM:SS"; whole hours and days
		/// are dropped. Example: 3661000 ms (1 h 1 min 1 s) gives "01:01".
		/// </summary>
		public string GetTimeNoHour(uint intTime)
		{
			if (intTime < 0)
			{
				return "";
			}

			double dubHours = (double)intTime/(double)CampaignHours;

			double dubMin;
			double dubSec;

			int intHold = (int)System.Math.Round(Conversion.Fix(dubHours));

			dubMin = (dubHours - intHold) * 60;

			int intMin = (int)System.Math.Round(Conversion.Fix(dubMin));

			dubSec = (dubMin - intMin)*(double)60;
			if (dubSec > 59.9999)
			{
				intMin++;
				dubSec = 0;
			}

			int intSec = (int)System.Math.Round(Conversion.Fix(dubSec + 0.0001));

			string strMin;

			if (intMin < 10)
			{
				strMin = "0" + Conversion.Str(intMin).Trim();
			}
			else
			{
				strMin = Conversion.Str(intMin).Trim();
			}

			string strSec;

			if (intSec < 10)
			{
				strSec = "0" + Conversion.Str(intSec).Trim();
			}
			else
			{
				strSec = Conversion.Str(intSec).Trim();
			}

			string strReturn = strMin + ":" + strSec;

			return strReturn;
		}
		/// <summary>
		/// Day number only, counting from 1. Any time below 86400000 ms gives "1", and 90061000 ms
		/// gives "2".
		/// </summary>
		public string GetDay(uint intTime)
		{
			int intReturn = 1;

			if (intTime < 0)
			{
				intReturn = int.Parse("");
				return Conversion.Str(intReturn);
			}

			double dubHours = (double)intTime/(double)CampaignHours;

			int intHold = (int)System.Math.Round(Conversion.Fix(dubHours)); 

			// Same whole-hour truncation as GetTimeDay; the hours left over once the days are
			// counted are not used.
			while (intHold >= 24)
			{
				intHold -= 24;
				intReturn++;
			}

			string strReturn = Conversion.Str(intReturn).Trim();

			return strReturn;
		}
		/// <summary>
		/// Hour of day 0..23, where the "00" format pads single digits: 90061000 ms gives "01".
		/// </summary>
		public string GetHour(uint intTime)
		{
			if (intTime < 0)
			{
				return "";
			}

			double dubHours = (double)intTime/(double)CampaignHours;

			int intHold = (int)System.Math.Round(Conversion.Fix(dubHours));

			while (intHold >= 24)
			{
				intHold -= 24;
			}

			string strHour = Strings.Format(intHold, "00");

			return strHour;
		}
		/// <summary>
		/// Minute within the hour, padded by "00". Unlike GetTimeDay, it has no 59.9999-second
		/// carry into the next minute.
		/// </summary>
		public string GetMin(uint intTime)
		{
			if (intTime < 0)
			{
				return "";
			}

			double dubHours = (double)intTime/(double)CampaignHours;

			double dubMin;

			int intHold = (int)System.Math.Round(Conversion.Fix(dubHours));

			dubMin = (dubHours - intHold) * 60;

			int intMin = (int)System.Math.Round(Conversion.Fix(dubMin));

			string strMin = Strings.Format(intMin, "00");

			return strMin;
		}
		/// <summary>
		/// Seconds within the minute, padded by "00". Unlike GetTimeDay, the seconds are truncated
		/// with no 0.0001 nudge and no 59.9999 roll-over.
		/// </summary>
		public string GetSec(uint intTime)
		{
			if (intTime < 0)
			{
				return "";
			}

			double dubHours = (double)intTime/(double)CampaignHours;

			double dubMin;
			double dubSec;

			int intHold = (int)System.Math.Round(Conversion.Fix(dubHours));

			dubMin = (dubHours - intHold) * 60;

			int intMin = (int)System.Math.Round(Conversion.Fix(dubMin));

			dubSec = (dubMin - intMin) * 60;

			int intSec = (int)System.Math.Round(Conversion.Fix(dubSec));

			string strSec = Strings.Format(intSec, "00");

			return strSec;
		}
		/// <summary>
		/// Millisecond part, padded to three digits by "000" and taken from the fraction of the
		/// seconds. The seconds are truncated here without a nudge, so the remainder before scaling
		/// is never negative.
		/// </summary>
		public string GetSolderaSec(uint intTime)
		{
			if (intTime < 0)
			{
				return "";
			}

			double dubHours = (double)intTime/(double)CampaignHours;

			double dubMin;
			double dubSec;
			double dubSolderaSec;

			int intHold = (int)System.Math.Round(Conversion.Fix(dubHours));

			dubMin = (dubHours - intHold) * 60;

			int intMin = (int)System.Math.Round(Conversion.Fix(dubMin));

			dubSec = (dubMin - intMin) * 60;

			int intSec = (int)System.Math.Round(Conversion.Fix(dubSec));

			dubSolderaSec = (dubSec - intSec) * 1000;

			int intMS = (int)System.Math.Round(System.Math.Round(dubSolderaSec, 0));

			string strReturn = Strings.Format(intMS, "000");

			return strReturn;

		}
		/// <summary>
		/// Parses "D, HH:MM:SS" (the GetTimeDay form) or "HH:MM:SS" back into milliseconds,
		/// splitting from the right at the last two colons and then at the comma. Example: "2,
		/// 01:01:01" gives 86400000 + 3600000 + 60000 + 1000 = 90061000. Any parse failure or
		/// overflow is caught and returns 0.
		/// </summary>
		public int TimeToInteger(string Time)
		{
			string strDay;
			int intDay;
			int intHour;
			int intMin;
			int intSec;

			int intReturn = 0;

			try
			{
				int intPos = Time.LastIndexOf(":");
				string strSec;

				// Mid is 1-based, so intPos + 2 starts just after the 0-based colon index. A
				// length of Time.Length simply takes the rest of the string.
				strSec = Strings.Mid(Time, intPos + 2, Time.Length);
				// Mid(Time, 1, intPos) keeps every character before the colon, so the next
				// LastIndexOf finds the minutes' colon.
				Time = Strings.Mid(Time, 1, intPos);
				intPos = Time.LastIndexOf(":");

				string strMin = Strings.Mid(Time, intPos + 2, Time.Length);
				Time = Strings.Mid(Time, 1, intPos);

				intPos = Time.LastIndexOf(",");

				// With no comma, the text left over is the hour field and no days are added.
				// strDay holds the hour text in both branches.
				if (intPos == -1)
				{
					strDay = Time;
					intDay = 0;
				}
				else
				{
					strDay = Strings.Mid(Time, intPos + 2, Time.Length);
					Time = Strings.Mid(Time, 1, intPos);

					intDay = Conversions.ToInteger(Time);
					// Days count from 1, so day 1 adds nothing. A day of 0 is not decremented and
					// also adds nothing.
					if (intDay > 0)
					{
						intDay--;
					}
				}

				// Each field is parsed as a double and rounded after scaling, so fractions are
				// accepted: "1.5" seconds adds 1500.
				intSec = checked((int)System.Math.Round(CampaignSeconds * Conversions.ToDouble(strSec)));
				intMin = checked((int)System.Math.Round(CampaignMinutes * Conversions.ToDouble(strMin)));
				intHour = checked((int)System.Math.Round(CampaignHours * Conversions.ToDouble(strDay)));

				// int.MaxValue ms is about 24.86 days, so a day field of 26 or more overflows
				// here. The catch below then returns 0.
				intDay = checked(CampaignDay * intDay);

				intReturn = checked(intDay + intHour + intMin + intSec);

			}
			catch (System.Exception excep)
			{
				intReturn = 0;
			}

			return intReturn;
		}
		/// <summary>
		/// Same parser as the overload above, but when parsing fails or overflows it returns
		/// OrigTime unchanged instead of 0.
		/// </summary>
		public int TimeToInteger(string Time, int OrigTime)
		{
			string strDay;
			int intDay;
			int intHour;
			int intMin;
			int intSec;

			int intReturn = 0;

			try
			{
				int intPos = Time.LastIndexOf(":");
				string strSec;

				strSec = Strings.Mid(Time, intPos + 2, Time.Length);
				Time = Strings.Mid(Time, 1, intPos);
				intPos = Time.LastIndexOf(":");

				string strMin = Strings.Mid(Time, intPos + 2, Time.Length);
				Time = Strings.Mid(Time, 1, intPos);

				intPos = Time.LastIndexOf(",");

				if (intPos == -1)
				{
					strDay = Time;
					intDay = 0;
				}
				else
				{
					strDay = Strings.Mid(Time, intPos + 2, Time.Length);
					Time = Strings.Mid(Time, 1, intPos);

					intDay = Conversions.ToInteger(Time);
					if (intDay > 0)
					{
						intDay--;
					}
				}

				intSec = checked((int)System.Math.Round(CampaignSeconds * Conversions.ToDouble(strSec)));
				intMin = checked((int)System.Math.Round(CampaignMinutes * Conversions.ToDouble(strMin)));
				intHour = checked((int)System.Math.Round(CampaignHours * Conversions.ToDouble(strDay)));

				intDay = checked(CampaignDay * intDay);

				intReturn = checked(intDay + intHour + intMin + intSec);

			}
			catch (System.Exception excep)
			{
				intReturn = OrigTime;
			}

			return intReturn;
		}
		public uint TimesToInteger(string Day, string Hour, string Min, string Sec)
		{
			uint intDay;

			if (Conversions.ToDouble(Day) < 1)
			{
				intDay = 0;
			}
			else
			{
				intDay = checked((uint)System.Math.Round((Conversions.ToDouble(Day) - 1) * CampaignDay));
			}
			uint intHour = checked((uint)System.Math.Round(Conversions.ToDouble(Hour) * CampaignHours));
			uint intMin = checked((uint)System.Math.Round(Conversions.ToDouble(Min) * CampaignMinutes));
			uint intSec = checked((uint)System.Math.Round(Conversions.ToDouble(Sec) * CampaignSeconds));

			uint intTime = checked(intDay + intHour + intMin + intSec);

			return intTime;
		}
		/// <summary>
		/// Same as the four-field overload, with Milsec added as milliseconds before one final
		/// rounding. Example: ("1", "0", "0", "1", "500") gives 1500.
		/// </summary>
		public uint TimesToInteger(string Day, string Hour, string Min, string Sec, string Milsec)
		{
			uint intDay;

			if (Conversions.ToDouble(Day) < 1)
			{
				intDay = 0;
			}
			else
			{
				intDay = checked((uint)System.Math.Round((Conversions.ToDouble(Day) - 1) * CampaignDay));
			}
			uint intHour = checked((uint)System.Math.Round(Conversions.ToDouble(Hour) * CampaignHours));
			uint intMin = checked((uint)System.Math.Round(Conversions.ToDouble(Min) * CampaignMinutes));
			uint intSec = checked((uint)System.Math.Round(Conversions.ToDouble(Sec) * CampaignSeconds));

			// The four uint parts are added inside the checked expression, so an overflow in that
			// sum also throws OverflowException before the double is added.
			uint intTime = checked((uint)System.Math.Round(intDay + intHour + intMin + intSec + Conversions.ToDouble(Milsec)));

			return intTime;
		}
		/// <summary>
		/// Air formations 0..7 have names. −1 and every other code give "".
		/// </summary>
		public string FormationString(int Formation)
		{
			string strFormation;

			switch (Formation)
			{
				case -1:
					strFormation = "";
					break;
				case 0:
					strFormation = "Spread";
					break;
				case 1:
					strFormation = "Wedge";
					break;
				case 2:
					strFormation = "Ladder";
					break;
				case 3:
					strFormation = "Stack";
					break;
				case 4:
					strFormation = "Trail";
					break;
				case 5:
					strFormation = "ResCell";
					break;
				case 6:
					strFormation = "Box";
					break;
				case 7:
					strFormation = "Arrowhead";
					break;
				default:
					strFormation = "";
					break;
			}
			return strFormation;
		}
		/// <summary>
		/// Reverse of FormationString: "" and any name not in the list, null included, give −1.
		/// </summary>
		public int FormationInteger(string Formation)
		{
			int strFormation;

			switch (Formation)
			{
				case "":
					strFormation = -1;
					break;
				case "Spread":
					strFormation = 0;
					break;
				case "Wedge":
					strFormation = 1;
					break;
				case "Ladder":
					strFormation = 2;
					break;
				case "Stack":
					strFormation = 3;
					break;
				case "Trail":
					strFormation = 4;
					break;
				case "ResCell":
					strFormation = 5;
					break;
				case "Box":
					strFormation = 6;
					break;
				case "Arrowhead":
					strFormation = 7;
					break;
				default:
					strFormation = -1;
					break;
			}
			return strFormation;
		}
		/// <summary>
		/// Ground formations 0, 1 and 3..6; code 2 and any other code return "".
		/// </summary>
		public string GroundFormationString(int Formation)
		{
			string strFormation = "";

			switch (Formation)
			{
				case 0:
					strFormation = "DISPERSED";
					break;
				case 1:
					strFormation = "COLUMN";
					break;
				case 3:
					strFormation = "OVERWATCH";
					break;
				case 4:
					strFormation = "WEDGE";
					break;
				case 5:
					strFormation = "ECHELON";
					break;
				case 6:
					strFormation = "LINE";
					break;
			}

			return strFormation;
		}
		/// <summary>
		/// Reverse of GroundFormationString, but the code comes back as text: "WEDGE" gives "4",
		/// and an unknown name gives "−1".
		/// </summary>
		public string GroundFormationInteger(string Formation)
		{
			int strFormation = -1;

			switch (Formation)
			{
				case "DISPERSED":
					strFormation = 0;
					break;
				case "COLUMN":
					strFormation = 1;
					break;
				case "OVERWATCH":
					strFormation = 3;
					break;
				case "WEDGE":
					strFormation = 4;
					break;
				case "ECHELON":
					strFormation = 5;
					break;
				case "LINE":
					strFormation = 6;
					break;
			}

			return strFormation.ToString();
		}
		/// <summary>
		/// Tactic codes 0..34 have names; any other code returns "". The result is an object that
		/// holds a string.
		/// </summary>
		public object Tactics(int num)
		{
			string strReturn = "";

			switch (num)
			{
				case 0:
					strReturn = "Nothing";
					break;
				case 1:
					strReturn = "ENGAGE_AIR";
					break;
				case 2:
					strReturn = "SHOOT_AND_RUN";
					break;
				case 3:
					strReturn = "BEAM";
					break;
				case 4:
					strReturn = "ENGAGE_STRIKE";
					break;
				case 5:
					strReturn = "ENGAGE_SURFACE";
					break;
				case 6:
					strReturn = "ENGAGE_NAVAL";
					break;
				case 7:
					strReturn = "RETROGRADE";
					break;
				case 8:
					strReturn = "ENGAGE_DEF";
					break;
				case 9:
					strReturn = "IGNORE";
					break;
				case 10:
					strReturn = "AVOID";
					break;
				case 11:
					strReturn = "REFUEL";
					break;
				case 12:
					strReturn = "ABORT";
					break;
				case 13:
					strReturn = "DEFEND";
					break;
				case 14:
					strReturn = "DELAY_HOLD";
					break;
				case 15:
					strReturn = "DELAY_FALLBACK";
					break;
				case 16:
					strReturn = "MOVE_AIRBORNE";
					break;
				case 17:
					strReturn = "MOVE_MARINE";
					break;
				case 18:
					strReturn = "MOVE_BRIGADE_COLUMN";
					break;
				case 19:
					strReturn = "REPAIR";
					break;
				case 20:
					strReturn = "SUPPORT_UNIT";
					break;
				case 21:
					strReturn = "SUPPORT";
					break;
				case 22:
					strReturn = "MOVE_COLUMN";
					break;
				case 23:
					strReturn = "MOVE_OVERWATCH1";
					break;
				case 24:
					strReturn = "MOVE_OVERWATCH2";
					break;
				case 25:
					strReturn = "MOVE_WEDGE";
					break;
				case 26:
					strReturn = "MOVE_ECHELON";
					break;
				case 27:
					strReturn = "RESERVE";
					break;
				case 28:
					strReturn = "MOVE_HOLD";
					break;
				case 29:
					strReturn = "WAIT_TIL_READY";
					break;
				case 30:
					strReturn = "WITHDRAW";
					break;
				case 31:
					strReturn = "BRIG_SECURE";
					break;
				case 32:
					strReturn = "BRIG_DEFEND";
					break;
				case 33:
					strReturn = "BRIG_MOVE";
					break;
				case 34:
					strReturn = "BRIG_WITHDRAW";
					break;
			}
			return strReturn;
		}
		/// <summary>
		/// Order codes 0..12 have names; any other code gives "". OrdersInteger maps the names
		/// back.
		/// </summary>
		public string OrdersString(int Order)
		{
			string strReturn = "";

			switch (Order)
			{
				case 0:
					strReturn = "RESERVE";
					break;
				case 1:
					strReturn = "CAPTURE";
					break;
				case 2:
					strReturn = "SECURE";
					break;
				case 3:
					strReturn = "ASSAULT";
					break;
				case 4:
					strReturn = "AIRBORNE";
					break;
				case 5:
					strReturn = "COMMANDO";
					break;
				case 6:
					strReturn = "DEFEND";
					break;
				case 7:
					strReturn = "SUPPORT";
					break;
				case 8:
					strReturn = "REPAIR";
					break;
				case 9:
					strReturn = "AIRDEFENSE";
					break;
				case 10:
					strReturn = "RECON";
					break;
				case 11:
					strReturn = "RADAR";
					break;
				case 12:
					strReturn = "LAST";
					break;
			}
			return strReturn;
		}
		/// <summary>
		/// Reverse of OrdersString. Names not in the list, and null, fall through to the initial 0,
		/// which is also the code for RESERVE.
		/// </summary>
		public int OrdersInteger(string Order)
		{
			int strReturn = 0;

			switch (Order)
			{
				case "RESERVE":
					strReturn = 0;
					break;
				case "CAPTURE":
					strReturn = 1;
					break;
				case "SECURE":
					strReturn = 2;
					break;
				case "ASSAULT":
					strReturn = 3;
					break;
				case "AIRBORNE":
					strReturn = 4;
					break;
				case "COMMANDO":
					strReturn = 5;
					break;
				case "DEFEND":
					strReturn = 6;
					break;
				case "SUPPORT":
					strReturn = 7;
					break;
				case "REPAIR":
					strReturn = 8;
					break;
				case "AIRDEFENSE":
					strReturn = 9;
					break;
				case "RECON":
					strReturn = 10;
					break;
				case "RADAR":
					strReturn = 11;
					break;
				case "LAST":
					strReturn = 12;
					break;
			}
			return strReturn;
		}
		public bool HaveTaget(int Flag)
		{

			bool haveTarget = false;

			string str = Convert.ToString(Flag, 2); // convert to binary

			if (str.Length == 1) // make sure it's two digits
			{
				str = "0" + str;
			}

			int intStr = str.Length - 1;

			System.Collections.BitArray bits = new System.Collections.BitArray(str.Length);

			for (int i = 0; i <= (bits.Length - 1); i ++)
			{
				bits[i] = str[intStr - 1] == '1';

				try
				{
					if (bits[1])
					{
						haveTarget = true;
					}
					else
					{
						haveTarget = false;
					}
				}
				catch (System.Exception excep)
				{
					haveTarget = false;
				}
			}

			return haveTarget;
		}
		/// <summary>
		/// Reads the lowest bit of Flag through its binary text. The text is reversed into a
		/// BitArray so that bits[0] is the least significant digit. Example: 5 is "101", so bits[0]
		/// is true. The result matches (Flag &amp; 1) != 0, since Convert.ToString writes negative
		/// numbers in two's complement.
		/// </summary>
		public bool HaveDepart(int Flag)
		{

			bool haveDepart;

			string str = Convert.ToString(Flag, 2); // convert to binary

			// Convert.ToString(0, 2) is "0", and padding makes it "00", so the bit array always
			// holds at least two entries.
			if (str.Length == 1) // make sure it's two digits
			{
				str = "0" + str;
			}

			int intStr = str.Length - 1;

			System.Collections.BitArray bits = new System.Collections.BitArray(str.Length);

			for (int i = 0; i <= (bits.Length - 1); i++)
			{
				// When i is 0 this reads the last character, the least significant binary digit,
				// so the bit order matches bit positions.
				bits[i] = str[intStr - i] == '1';
			}

			try
			{
				if (bits[0])
				{
					haveDepart = true;
				}
				else
				{
					haveDepart = false;
				}
			}
			catch (System.Exception excep)
			{
				haveDepart = false;
			}

			return haveDepart;
		}
		/// <summary>
		/// English ordinal suffix from the last two decimal digits: 1 gives "st", 22 "nd", 103
		/// "rd", and 111 to 113 give "th" because the tens digit is 1. Anything not ending in 1, 2
		/// or 3 gives "th".
		/// </summary>
		public string GetNumExt(int Number)
		{
			string strReturn;
			// Str puts a space before non-negative numbers, so for a one-digit number the tens
			// character is that space, not "1", and 3 gives "rd".
			string strOnes = Strings.Right(Conversion.Str(Number), 1);
			string strTens = Strings.Right(Conversion.Str(Number), 2);

			strTens = Strings.Left(strTens, 1);

			if (strOnes == "1" )
			{
				// 11 also passes the tens test below. This explicit comparison gives the same
				// "th", as do the matching checks for 12 and 13.
				if (Number == Conversion.Val("11"))
				{
					strReturn = "th";
				}
				else if (strTens == "1")
				{
					strReturn = "th";
				}
				else
				{
					strReturn = "st";
				}
			}
			else if (strOnes == "2")
			{
				if (Number == Conversion.Val("12"))
				{
					strReturn = "th";
				}
				else if (strTens == "1")
				{
					strReturn = "th";
				}
				else
				{
					strReturn = "nd";
				}
			}
			else if (strOnes == "3")
			{
				if (Number == Conversion.Val("13"))
				{
					strReturn = "th";
				}
				else if (strTens == "1")
				{
					strReturn = "th";
				}
				else
				{
					strReturn = "rd";
				}
			}
			else
			{
				strReturn = "th";
			}

			return strReturn;
		}
		/// <summary>
		/// Packs two flags into 0..3 with Bit1 as the low bit and Bit2 as the high bit: (true,
		/// false) gives 1, (false, true) gives 2, and both give 3. The value is returned boxed as
		/// an object.
		/// </summary>
		public object BitToInt(bool Bit1, bool Bit2)
		{
			int BitToInt = 0;

			if (!Bit1 & !Bit2)
			{
				BitToInt = 0;
			}
			else if (Bit1 & !Bit2)
			{
				BitToInt = 1;
			}
			else if (!Bit1 & Bit2)
			{
				BitToInt = 2;
			}
			else if (Bit1 & Bit2)
			{
				BitToInt = 3;
			}

			return BitToInt;
		}
		/// <summary>
		/// Euclidean distance between two integer grid points, returned as a boxed double. Example:
		/// (0, 0) to (3, 4) gives √(9 + 16) = 5.0. Taking absolute values before squaring does not
		/// change the result.
		/// </summary>
		public object GridDistance(int BeginX, int BeginY, int EndX, int EndY)
		{
			double strReturn;
			int intXDist = System.Math.Abs(EndX - BeginX);
			int intYDist = System.Math.Abs(EndY - BeginY);

			strReturn = System.Math.Sqrt(System.Math.Pow((double)intXDist, 2) + System.Math.Pow((double)intYDist, 2));

			return strReturn;
		}
	}
}
