' Checks the view type shown in one pane of the active window against an expected PpViewType. The
' arguments come in the order expected type, pane number. 判定 returns whether they match, and 判定検査
' hands the pane's current view type, as an Integer, or an error message to Get判定検査.
Imports Microsoft.Office.Interop

Namespace PowerPoint基準
Public Class 画面_ペイン_表示モード
    Inherits Office基準

    Public Sub New(ByVal Office構造 As PowerPoint構造)
        MyBase.New(Office構造)
        m_Office基準ID = "画面_ペイン_表示モード"
        m_ArgmentsPattern判定 = "ByVal モード As PpViewType,ByVal ペイン番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub
    ''' <summary>
    ''' AL(1) is parsed as the pane index. No active window, an index outside Panes, or a parse
    ''' error all end as False.
    ''' </summary>
    Overrides Function 判定(ByVal Argments As String) As Boolean
        Try
            Dim AL As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            判定 = (App.ActiveWindow.Panes(Integer.Parse(AL(1))).ViewType = AL(0))

        Catch ex As Exception
            判定 = False
        End Try
    End Function

    ''' <summary>
    ''' The report uses the enum's numeric value through CInt.
    ''' </summary>
    Public Overrides Function 判定検査(ByVal Argments As String) As String
        Try
            Dim AL As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            判定検査 = Get判定検査(Argments, CInt(App.ActiveWindow.Panes(Integer.Parse(AL(1))).ViewType))
        Catch ex As Exception
            判定検査 = Get判定検査(Argments, ex.Message)
        End Try
    End Function
    Protected ReadOnly Property App As PowerPoint.Application
        Get
            App = m_Office構造.App
        End Get
    End Property
End Class
End Namespace
