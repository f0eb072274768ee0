' The program's modules and forms' controls are Friend; its tests (tests/SOLTEREL.Tests) use them as the program does.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("SOLTEREL.Tests")>
