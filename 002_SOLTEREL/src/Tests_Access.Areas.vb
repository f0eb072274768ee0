' Lets the host of the tests of issues 17-21 (tests/SOLTEREL.Tests/Areas_Host) start the program and work its forms.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("Areas_Host")>
