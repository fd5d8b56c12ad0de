Imports System.Runtime.CompilerServices

' The tests drive the program's forms through their default instances (My.Forms).
<Assembly: InternalsVisibleTo("evleto.Tests")>
