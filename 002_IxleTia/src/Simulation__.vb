''' <summary>
''' Resolves exercise classes by name and keeps the chosen instance. SetSimulation基準 stores the
''' factory result, which is Nothing when the name does not resolve; the name list is built and
''' sorted on first read.
''' </summary>
Public Class Simulation構造
    Private m_Simulation基準リスト As ArrayList
    Protected m_Simulation基準 As Simulation基準 = Nothing

    Public Sub SetSimulation基準(ByVal Simulation基準ID As String)
        m_Simulation基準 = Simulation基準Factory(Simulation基準ID)
    End Sub
    Public ReadOnly Property Simulation基準() As Simulation基準
        Get
            Return m_Simulation基準
        End Get
    End Property
    Public ReadOnly Property Simulation基準リスト() As ArrayList
        Get
            If m_Simulation基準リスト Is Nothing Then
                m_Simulation基準リスト = New Simulation基準リスト
                m_Simulation基準リスト.Sort()
            End If
            Return m_Simulation基準リスト
        End Get
    End Property
    Public Function Simulation基準Factory(ByVal Simulation基準ID As String) As Simulation基準
        Dim SimID As String = "IxleTia." & Simulation基準ID
        If Type.GetType(SimID, False) Is Nothing Then
            Return Nothing
        Else
            ' Type.GetType without an assembly name searches only this assembly and mscorlib, and
            ' the class needs a public parameterless constructor.
            Return Type.GetType(SimID).GetConstructor(New Type() {}).Invoke(Nothing)
        End If
    End Function

End Class
