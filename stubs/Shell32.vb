' Stand-in for the Shell32 automation object (Shell.Application), which only Windows has. The bar
' only creates it and calls none of its members.
Namespace Shell32
    Public Class Shell
    End Class
End Namespace
