' Checks the preset text effect of one shape on one slide of the active presentation against an
' expected number. 判定 returns whether they match, and 判定検査 reports the actual preset value through
' Get判定検査.
Namespace PowerPoint基準
    Public Class ワードアート_種類
        Inherits Office基準
        Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "ワードアート_種類"
            m_ArgmentsPattern判定 = "ByVal 種類 As Integer, ByVal 図形番号 As Integer, ByVal スライド番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim vArgment As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Arguments are read as 2 slide, 1 shape and 0 expected preset, and the string is
                ' converted implicitly for the comparison. An index outside the collections throws
                ' and yields False.
                Return (App.ActivePresentation.Slides(Integer.Parse(vArgment(2))).Shapes(Integer.Parse(vArgment(1))).TextEffect.PresetTextEffect = vArgment(0))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim vArgment As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.ActivePresentation.Slides(Integer.Parse(vArgment(2))).Shapes(Integer.Parse(vArgment(1))).TextEffect.PresetTextEffect)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        ''' <summary>
        ''' Every lookup starts from the active presentation of the PowerPoint application held by
        ''' the shared structure.
        ''' </summary>
        Protected ReadOnly Property App As Microsoft.Office.Interop.PowerPoint.Application
            Get
                Return CType(m_Office構造.App, Microsoft.Office.Interop.PowerPoint.Application)
            End Get
        End Property
    End Class
End Namespace
