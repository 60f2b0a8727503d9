Imports System.Runtime.CompilerServices

' The tests reach the project's Friend modules (modPublic) as the library's own screens do.
<Assembly: InternalsVisibleTo("ComPublic.Tests")>
