// Stand-in for the outside BMSUtils library: named values of waypoint actions and missions.
// Waypoint action numbers are those F4Utils.CampLib.ActionString names (2 Push, 7 Land,
// 8 Timing, 12 CAP, ...): RTB is the landing waypoint, OrbitTo the CAP (orbit) waypoint and HOLD
// the timing waypoint. Mission numbers 0-31 are those the data card's MissionTask lists; the
// rest follow in the order its MissionDescription names them.
namespace BMSUtils
{
    public enum WPAction
    {
        RTB = 7,
        OrbitTo = 12
    }

    public class F4Constants
    {
        public enum Waypoint_Action
        {
            PUSH = 2,
            HOLD = 8
        }

        public enum UnitDoctrine
        {
            NoMission = 0, DCA = 1, BarCAP = 2, HAVCAP = 3, TARCAP = 4, ResCAP = 5, AMBUSHCAP = 6, Sweep = 7,
            Alert = 8, Intercept = 9, Escort = 10, SEAD_Strike = 11, SEAD_Escort = 12, OCA_Strike = 13,
            Interdiction = 14, Strike = 15, DeepStrike = 16, StealthStrike = 17, Bomb = 18, FAC = 19,
            CAS_CAP = 20, PreplannedCAS = 21, CAS = 22, SAD = 23, Intdictor = 24, Anti_ShipStrike = 25,
            AWACS = 26, JSTAR = 27, Tanker = 28, Recon = 29, BDA = 30, JAM = 31,
            ELINT = 32, SpecOps = 33, Airlift = 34, SAR = 35, Training = 36, TASMO = 37, Patrol = 38,
            ReconPatrol = 39, Ferry = 40, Derelict = 41
        }
    }
}
