' Defines conditions that are checked against a running Access application. Each class registers
' an ID and argument patterns with the Office基準 base. CommonCode.GetArgments splits the caller's
' argument string by the pattern. 判定 compares a live Access value with the expected argument and
' gives False on any error. 判定検査 passes Get判定検査 either the actual value or the error text. The two
' control classes need Setup first: it binds a command bar button whose Click sets a flag that 判定
' later tests, and Remove unbinds it.
Namespace Access基準

    Public Class フォーム_カレントビュー
        Inherits Office基準

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "フォーム_カレントビュー"
            ' The order in this pattern fixes the indices used below: index 0 is the expected view
            ' and index 1 is the form name.
            m_ArgmentsPattern判定 = "ByVal ビュー As Access.AcCurrentView, ByVal フォーム名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim p_Argments As ArrayList
                p_Argments = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' App.Forms holds only open forms, so a closed or unknown form name throws here
                ' and the Catch turns that into False instead of an error.
                Return (App.Forms(p_Argments(1)).CurrentView = p_Argments(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim p_Argments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' CInt turns the enum into its number, so the text handed on is the numeric view
                ' value, not its name.
                Return Get判定検査(Argments, CStr(CInt(App.Forms(p_Argments(1)).CurrentView)))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        ''' <summary>
        ''' The Access application comes from the Office構造 given to the constructor, so every check
        ''' sees the same running instance.
        ''' </summary>
        Protected ReadOnly Property App As Microsoft.Office.Interop.Access.Application
            Get
                Return Me.m_Office構造.App
            End Get
        End Property

        Private ReadOnly Property Access操作 As Access操作
            Get
                Return Dalrorio.App構造.App操作
            End Get
        End Property

    End Class

    Public Class レポート_カレントビュー
        Inherits Office基準

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "レポート_カレントビュー"
            m_ArgmentsPattern判定 = "ByVal ビュー As Access.AcCurrentView, ByVal レポート名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim p_Argments As ArrayList
                p_Argments = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' AllReports lists every report in the project, open or not, so a closed report
                ' does not throw here the way a closed form does above; CurrentView is read from
                ' its AccessObject.
                Return (App.CurrentProject.AllReports(p_Argments(1)).CurrentView = p_Argments(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim p_Argments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, CStr(CInt(App.CurrentProject.AllReports(p_Argments(1)).CurrentView)))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App As Microsoft.Office.Interop.Access.Application
            Get
                Return Me.m_Office構造.App
            End Get
        End Property

        Private ReadOnly Property Access操作 As Access操作
            Get
                Return Dalrorio.App構造.App操作
            End Get
        End Property

    End Class

    Public Class コントロールByID
        Inherits Office基準

        ''' <summary>
        ''' WithEvents ties the Handles clause below to whatever button is assigned here; assigning
        ''' another button moves the handler and assigning Nothing detaches it.
        ''' </summary>
        Private WithEvents Ctrl1 As Microsoft.Office.Core.CommandBarButton

        ''' <summary>
        ''' Starts False and is only ever set to True by the click handler; nothing in the class
        ''' sets it back, so after one click it stays True for the life of the instance, even after
        ''' Remove.
        ''' </summary>
        Private m_結果 As Boolean = False
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "コントロールByID"
            m_ArgmentsPattern判定 = "ByVal 判定 As Boolean"
            m_ArgmentsPatternSetup = "ByVal コントロールID As Integer"
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim p_Argments As ArrayList
                p_Argments = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Compares the flag with the expected argument. An argument of True matches after
                ' a click. An argument of False matches while no click has happened.
                Return (m_結果 = p_Argments(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Return Get判定検査(Argments, CStr(m_結果))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Public Overrides Sub Setup(ByVal Argments As String)
            Try
                ' FindControl searches the command bars for a control with this ID. If the lookup
                ' or the argument conversion throws, the exception is swallowed and Ctrl1 keeps
                ' its previous value, so 判定 keeps reflecting the old state.
                Ctrl1 = App.CommandBars.FindControl(Id:=CInt(CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)(0)))
            Catch ex As Exception
            End Try
        End Sub
        Public Overrides Sub Remove(ByVal Argments As String)
            ' Clearing the WithEvents field unhooks the Click handler, so later clicks no longer
            ' change the flag.
            Ctrl1 = Nothing
        End Sub

        ''' <summary>
        ''' CancelDefault is not touched, so the button still performs its own action after the flag
        ''' is set.
        ''' </summary>
        Private Sub EventCtrl1_Click(ByVal Ctrl As Microsoft.Office.Core.CommandBarButton, ByRef CancelDefault As Boolean) Handles Ctrl1.Click
            m_結果 = True
        End Sub

        Protected ReadOnly Property App As Microsoft.Office.Interop.Access.Application
            Get
                Return Me.m_Office構造.App
            End Get
        End Property
    End Class

    Public Class コントロールByName
        Inherits Office基準

        Private WithEvents Ctrl1 As Microsoft.Office.Core.CommandBarButton

        Private m_結果 As Boolean = False
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "コントロールByName"
            m_ArgmentsPattern判定 = "ByVal 判定 As Boolean"
            m_ArgmentsPatternSetup = "ByVal コマンドバー名 As String, ByVal コントロール名 As String"
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim p_Argments As ArrayList
                p_Argments = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return (m_結果 = p_Argments(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Return Get判定検査(Argments, CStr(m_結果))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Public Overrides Sub Setup(ByVal Argments As String)
            Try
                Dim p_Argments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)
                ' The bar is found by name, then the control by name within that bar. Any lookup
                ' or conversion failure is swallowed, leaving no new button bound.
                Ctrl1 = App.CommandBars(p_Argments(0)).Controls(p_Argments(1))
            Catch ex As Exception
            End Try
        End Sub
        Public Overrides Sub Remove(ByVal Argments As String)
            Ctrl1 = Nothing
        End Sub

        Private Sub EventCtrl1_Click(ByVal Ctrl As Microsoft.Office.Core.CommandBarButton, ByRef CancelDefault As Boolean) Handles Ctrl1.Click
            m_結果 = True
        End Sub

        Protected ReadOnly Property App As Microsoft.Office.Interop.Access.Application
            Get
                Return Me.m_Office構造.App
            End Get
        End Property
    End Class

    Public Class レポート_印刷_用紙サイズ
        Inherits Office基準

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "レポート_印刷_用紙サイズ"
            m_ArgmentsPattern判定 = "ByVal 用紙 As Access.AcPrintPaperSize, ByVal レポート名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim p_Argments As ArrayList
                p_Argments = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                '一旦プレビューで開く
                Access操作.レポートを開く(CStr(p_Argments(1)), Microsoft.Office.Interop.Access.AcWindowMode.acHidden, Microsoft.Office.Interop.Access.AcView.acViewPreview)
                ' App.Reports contains only open reports, which is why the report is opened hidden
                ' in preview just before this line; its printer paper size is then compared with
                ' the expected enum value.
                Return (App.Reports(p_Argments(1)).Printer.PaperSize = p_Argments(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim p_Argments As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Unlike 判定, this does not open the report first, so it yields a paper size only
                ' for a report that is already open; otherwise the exception message is passed on.
                Return Get判定検査(Argments, CStr(CInt(App.Reports(p_Argments(1)).Printer.PaperSize)))
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App As Microsoft.Office.Interop.Access.Application
            Get
                Return Me.m_Office構造.App
            End Get
        End Property

        Private ReadOnly Property Access操作 As Access操作
            Get
                Return Dalrorio.App構造.App操作
            End Get
        End Property

    End Class

End Namespace
