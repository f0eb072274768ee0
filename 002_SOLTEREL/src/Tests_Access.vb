' The program's modules and forms' controls are Friend; its tests (tests/SOLTEREL.Tests and the host that starts it there) use them as the program does.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("SOLTEREL.Tests")>
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("Start_Host")>
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("Visit_Roll_Roster_Host")>
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("Jobs_Host")>
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("Layouts_Host")>
