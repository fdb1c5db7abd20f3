// Placeholder for the game's executable: it only carries the file version the planner reads.
[assembly: System.Reflection.AssemblyFileVersion("4.37.2.23500")]
[assembly: System.Reflection.AssemblyInformationalVersion("4.37.2.23500")]
[assembly: System.Reflection.AssemblyVersion("4.37.2.23500")]
class FalconBms { static void Main() { } }
