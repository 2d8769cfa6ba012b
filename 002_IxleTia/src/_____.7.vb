' Holds only the empty プログレス class.
Imports System.IO.Compression

Public Class プログレス

End Class
