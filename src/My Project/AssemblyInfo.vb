' What the About box, the RTF author and the update page read. The update page is looked for on
' this machine.
<Assembly: Global.System.Reflection.AssemblyTitle("ZENRAZO")>
<Assembly: Global.System.Reflection.AssemblyProduct("ZENRAZO")>
<Assembly: Global.System.Reflection.AssemblyCompany("ZENRAZO")>
<Assembly: Global.System.Reflection.AssemblyCopyright("2026")>
<Assembly: Global.System.Reflection.AssemblyTrademark("http://localhost/")>
<Assembly: Global.System.Reflection.AssemblyVersion("1.0.0.0")>
<Assembly: Global.System.Reflection.AssemblyFileVersion("1.0.0.0")>
<Assembly: Global.System.Runtime.CompilerServices.InternalsVisibleTo("ZENRAZO.Tests")>
