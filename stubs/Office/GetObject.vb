' Stand-in for Office (no Office on these machines): attaching to a started Office program. The VB runtime's
' GetObject (Microsoft.VisualBasic.Interaction.GetObject) throws under Mono ("Cannot create ActiveX component"),
' so this one is declared in the global namespace, where the program's unqualified GetObject(Class:=...) binds
' before the Microsoft.VisualBasic import. With a class name only it returns the running stand-in application
' whose ProgId fits (its Shared Running instance) and, when none runs yet, starts one, standing for the Office
' program the caller has just started (Access操作.起動 starts MSACCESS.EXE, then attaches).
Imports System.Runtime.InteropServices

Public Module OfficeStandInGetObject
    Public Function GetObject(Optional PathName As String = Nothing, Optional [Class] As String = Nothing) As Object
        If String.IsNullOrEmpty([Class]) OrElse Not String.IsNullOrEmpty(PathName) Then Return Interaction.GetObject(PathName, [Class])
        For Each t In GetType(OfficeStandInGetObject).Assembly.GetTypes()
            Dim p = CType(Attribute.GetCustomAttribute(t, GetType(ProgIdAttribute)), ProgIdAttribute)
            If p IsNot Nothing AndAlso String.Equals(p.Value, [Class], StringComparison.OrdinalIgnoreCase) Then
                Dim running = t.GetProperty("Running")
                Return If(running?.GetValue(Nothing), Activator.CreateInstance(t))
            End If
        Next
        Return Interaction.GetObject(PathName, [Class])
    End Function
End Module
