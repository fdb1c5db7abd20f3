// Stand-in for the BMSLocation library: the members of clsBmsLocation that the planner calls.
// The install folder, current theater, pilot and callsign come from the game's registry keys
// (HKLM\SOFTWARE\Benchmark Sims\Falcon BMS <key>, values baseDir, curTheater, PilotName, PilotCallsign;
// the 32-bit view WOW6432Node is tried as well); the version comes from the install's executable.
using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using Microsoft.Win32;

namespace BMSLocation
{
    public enum FalconType
    {
        BMS = 0,
        AF = 1,
        FreeFalcon = 2,
        F4 = 3
    }

    public class clsBmsLocation
    {
        const string BmsRoot = @"SOFTWARE\Benchmark Sims";
        const string BmsPrefix = "Falcon BMS ";
        const string AfKey = @"SOFTWARE\Lead Pursuit\Battlefield Operations\Falcon";

        static RegistryKey OpenMachineKey(string path)
        {
            RegistryKey k = Registry.LocalMachine.OpenSubKey(path);
            if (k == null && path.StartsWith(@"SOFTWARE\", StringComparison.OrdinalIgnoreCase))
                k = Registry.LocalMachine.OpenSubKey(@"SOFTWARE\WOW6432Node\" + path.Substring(9));
            return k;
        }

        static string ReadValue(string path, string name)
        {
            using (RegistryKey k = OpenMachineKey(path))
            {
                object v = k == null ? null : k.GetValue(name);
                if (v is byte[] b) return System.Text.Encoding.Default.GetString(b).TrimEnd('\0');
                return v == null ? "" : Convert.ToString(v);
            }
        }

        // Key names ("4.37", ...) of the installed versions, newest last.
        static string[] BmsKeys()
        {
            using (RegistryKey k = OpenMachineKey(BmsRoot))
            {
                if (k == null) return new string[0];
                return k.GetSubKeyNames()
                    .Where(n => n.StartsWith(BmsPrefix, StringComparison.OrdinalIgnoreCase))
                    .Select(n => n.Substring(BmsPrefix.Length))
                    .OrderBy(n => n, StringComparer.OrdinalIgnoreCase).ToArray();
            }
        }

        static string BmsValue(string key, string name)
        {
            return ReadValue(BmsRoot + @"\" + BmsPrefix + key, name);
        }

        static string NormDir(string dir)
        {
            return (dir ?? "").TrimEnd('\\', '/');
        }

        /// <summary>Install folder of the given key; with no key, of the newest install that has one.</summary>
        public string FalconLoc(string KeyName)
        {
            if (!string.IsNullOrEmpty(KeyName)) return NormDir(BmsValue(KeyName, "baseDir"));
            foreach (string k in BmsKeys().Reverse())
            {
                string d = NormDir(BmsValue(k, "baseDir"));
                if (d != "") return d;
            }
            return "";
        }

        /// <summary>Install folder of the older Allied Force version, "" when none.</summary>
        public string FalconAFLoc()
        {
            return NormDir(ReadValue(AfKey, "baseDir"));
        }

        /// <summary>The key whose install folder is FalconDir, "" when none is.</summary>
        public string FalconKey(string FalconDir)
        {
            foreach (string k in BmsKeys().Reverse())
                if (string.Equals(NormDir(BmsValue(k, "baseDir")), NormDir(FalconDir), StringComparison.OrdinalIgnoreCase))
                    return k;
            return "";
        }

        /// <summary>Install folder that the key names ("" when it has none); FalconDir is the folder it is checked against.</summary>
        public string FalconDirectory(string FalconDir, string KeyName)
        {
            if (string.IsNullOrEmpty(KeyName)) return "";
            return NormDir(BmsValue(KeyName, "baseDir"));
        }

        public string FalconCurTheater(string KeyName)
        {
            if (string.IsNullOrEmpty(KeyName)) return "";
            return BmsValue(KeyName, "curTheater");
        }

        public string FalconPilot(string KeyName)
        {
            if (string.IsNullOrEmpty(KeyName)) return "";
            return BmsValue(KeyName, "PilotName");
        }

        public string FalconCallsign(string KeyName)
        {
            if (string.IsNullOrEmpty(KeyName)) return "";
            return BmsValue(KeyName, "PilotCallsign");
        }

        /// <summary>
        /// Reads the version of the install's executable: Ver the product version, Numbr the major and
        /// MinorNr the minor number, Build and WriteBuild the build (the fourth part), Str the file version
        /// string. False when the executable is missing or carries no version.
        /// </summary>
        public bool GetFalconVer(FalconType FalconVer, string FalconDir, ref string Ver, ref string Numbr, ref string MinorNr,
                                 ref int Build, ref string WriteBuild, ref string Str)
        {
            string exe;
            switch (FalconVer)
            {
                case FalconType.AF: exe = "FalconAF.exe"; break;
                case FalconType.FreeFalcon: exe = "FFViper.exe"; break;
                case FalconType.F4: exe = "falcon4.exe"; break;
                default: exe = Path.Combine("Bin", "x64", "Falcon BMS.exe"); break;
            }
            string file = Path.Combine(NormDir(FalconDir).Replace('\\', Path.DirectorySeparatorChar), exe);
            if (!File.Exists(file)) return false;
            FileVersionInfo fv = FileVersionInfo.GetVersionInfo(file);
            if (fv.FileMajorPart == 0 && fv.FileMinorPart == 0) return false;
            Str = fv.FileVersion ?? "";
            Ver = fv.FileMajorPart + "." + fv.FileMinorPart + "." + fv.FileBuildPart;
            Numbr = fv.FileMajorPart.ToString();
            MinorNr = fv.FileMinorPart.ToString();
            Build = fv.FilePrivatePart;
            WriteBuild = Build == 0 ? "" : Build.ToString();
            return true;
        }
    }
}
