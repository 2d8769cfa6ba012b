' Exception carrying, besides its message, a Name string set by its one public constructor.
Imports System

Public Class UserUploaderException
    Inherits Exception

    Public Property Name() As String
    Private Sub New()
    End Sub
    Public Sub New(ByVal message As String, ByVal _name As String)
        MyBase.New(message)
        Me.Name = _name
    End Sub

End Class
