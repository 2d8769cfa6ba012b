' Checks and temporarily changes whether a named Excel add-in is installed. Setup records the
' add-in's current Installed state in a field and then uninstalls it. Remove writes the recorded
' state back, so it relies on Setup having run first on the same instance.
Namespace Excel基準
    Public Class アドイン
        Inherits Office基準

        Private m_アドインインストール済 As Boolean

        Public Sub New(Office構造 As Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "アドイン"
            ' The order of names here fixes the indexes: AL(0) is the expected Installed value and
            ' AL(1) is the add-in name.
            m_ArgmentsPattern判定 = "ByVal インストール As Boolean,ByVal アドイン名 As String"
            m_ArgmentsPatternSetup = "ByVal アドイン名 As String"
            m_ArgmentsPatternRemove = "ByVal アドイン名 As String"
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(Argments As String) As Boolean
            Try
                Dim AL As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                Return App.AddIns(AL(1)).Installed = AL(0)
            Catch ex As Exception
                ' Any failure, such as a name App.AddIns cannot find, counts as not matching.
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(Argments As String) As String
            Try
                Dim AL As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, CStr(App.AddIns(AL(1)).Installed = AL(0)))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Public Overrides Sub Setup(Argments As String)
            Dim AL As ArrayList = GetArgments(Argments, m_ArgmentsPatternSetup)
            m_アドインインストール済 = App.AddIns(AL(0)).Installed
            App.AddIns(AL(0)).Installed = False
        End Sub

        Public Overrides Sub Remove(Argments As String)
            Dim AL As ArrayList = GetArgments(Argments, m_ArgmentsPatternRemove)
            ' Without a prior Setup the field is still False, which leaves the add-in uninstalled.
            App.AddIns(AL(0)).Installed = m_アドインインストール済
        End Sub

        Protected ReadOnly Property App As Microsoft.Office.Interop.Excel.Application
            Get
                Return CType(MyBase.m_Office構造.App, Microsoft.Office.Interop.Excel.Application)
            End Get
        End Property
    End Class
End Namespace
