using System.Reflection;
using System.Runtime.CompilerServices;

[assembly: AssemblyTitle("Interop.VeldaNor")]

[assembly: AssemblyVersion("2.2.0.0")]
