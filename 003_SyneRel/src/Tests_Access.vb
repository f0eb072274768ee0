' The host's modules are Friend; its tests (tests/SyneRel.Tests) and 002's Cloud guest tests (publishing through it) call them as the program does.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("SyneRel.Tests")>
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("SOLTEREL.Tests")>
