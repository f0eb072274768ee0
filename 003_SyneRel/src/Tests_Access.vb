' The host's modules are Friend; its tests (tests/SyneRel.Tests) call them as the program does.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("SyneRel.Tests")>
