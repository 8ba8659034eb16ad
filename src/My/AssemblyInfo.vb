' The test project reaches the program's Friend members (modMain, My.Settings) as the program does.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("App.Tests")>
