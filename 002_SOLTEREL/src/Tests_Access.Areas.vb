' Lets the host of the area tests (tests/SOLTEREL.Tests/Areas_Host) start the program and work its forms.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("Areas_Host")>
