' Fills three chained combo boxes with choices that depend on the logged-in 大学生協スタッフ区分 and on what
' is selected in the boxes above. Each list property reads the login values, the current upstream
' selections and Dalrorio.CATManager.大学生協リスト. Each setter rebuilds one box through コンボボックスを設定する.
' Nothing here reacts to selection changes, so callers must re-run the dependent setters, top to
' bottom, after a choice changes.
Option Explicit On

Public Class 大学生協スタッフManager
    ''' <summary>
    ''' Placeholder that comes first in a list; while it is selected, the lists below it return
    ''' Nothing.
    ''' </summary>
    Private Const 初期選択肢 As String = "=== 選択してください ==="


    ''' <summary>
    ''' Stops callers from creating the manager without the login values and combo boxes.
    ''' </summary>
    Private Sub New()

    End Sub

    Public Sub New(ByVal _ログインした大学生協スタッフ区分 As String, _
                   ByVal _ログインした事業連合 As String, _
                   ByVal _ログインした会員生協 As String, _
                   ByVal _cmb大学生協スタッフ区分 As ComboBox, _
                   ByVal _cmb事業連合 As ComboBox, _
                   ByVal _cmb会員生協 As ComboBox)
        ログインした大学生協スタッフ区分 = _ログインした大学生協スタッフ区分
        ログインした事業連合 = _ログインした事業連合
        ログインした会員生協 = _ログインした会員生協

        ' The boxes must be stored before the setters run, because the list properties read their
        ' SelectedItem.
        cmb大学生協スタッフ区分 = _cmb大学生協スタッフ区分
        cmb事業連合 = _cmb事業連合
        cmb会員生協 = _cmb会員生協

        ' Order matters because each list reads the box above it. Passing "" selects index 0, so
        ' for a 全国 login the first box shows the placeholder and the two lower boxes get Nothing
        ' and are disabled.
        cmb大学生協スタッフ区分を設定する("")
        cmb事業連合を設定する("")
        cmb会員生協を設定する("")
    End Sub

    Public Property ログインした大学生協スタッフ区分 As String
    Public Property ログインした事業連合 As String
    Public Property ログインした会員生協 As String

    Public Property cmb大学生協スタッフ区分 As ComboBox
    Public Property cmb事業連合 As ComboBox
    Public Property cmb会員生協 As ComboBox


    Public ReadOnly Property 大学生協スタッフ区分リスト As String()
        Get

            ' Any login value other than these three throws, and it does so already during
            ' construction.
            Select Case ログインした大学生協スタッフ区分
                Case "全国" : Return {初期選択肢, "全国", "事業連合", "会員生協"}
                Case "事業連合" : Return {初期選択肢, "事業連合", "会員生協"}
                ' A 会員生協 login gets one fixed choice with no placeholder, so that choice is
                ' selected and the box stays enabled.
                Case "会員生協" : Return {"会員生協"}
                Case Else : Throw New Exception("大学生協スタッフ区分が不適切です")
            End Select

        End Get

    End Property

    Public ReadOnly Property 事業連合リスト As String()
        Get

            Select Case ログインした大学生協スタッフ区分
                Case "全国"
                    Select Case cmb大学生協スタッフ区分.SelectedItem
                        Case 初期選択肢, "全国"
                            Return Nothing
                        Case "事業連合", "会員生協"
                            Dim リスト As String() = {初期選択肢}
                            ' Distinct collapses repeated 事業連合 names from the rows, and the
                            ' placeholder stays at the front.
                            CommonCode.配列の末尾に値を追加(
                                リスト,
                                Dalrorio.CATManager.大学生協リスト.Select(Function(x) x.事業連合).Distinct.ToArray)
                            Return リスト
                        Case Else
                            Throw New Exception("大学生協スタッフ区分が不適切です")
                    End Select

                Case "事業連合"
                    Return {ログインした事業連合}
                Case "会員生協"
                    Return {ログインした事業連合}
                Case Else
                    Throw New Exception("大学生協スタッフ区分が不適切です")
            End Select

        End Get
    End Property

    Public ReadOnly Property 会員生協リスト As String()
        Get

            Select Case ログインした大学生協スタッフ区分
                Case "全国"
                    Select Case cmb大学生協スタッフ区分.SelectedItem
                        Case 初期選択肢, "全国", "事業連合"
                            Return Nothing
                        Case "会員生協"
                            ' For a 全国 login choosing 会員生協, names appear only once a real 事業連合 is
                            ' picked, filtered to the rows under it.
                            If cmb事業連合.SelectedItem = 初期選択肢 Then
                                Return Nothing
                            Else
                                Dim リスト As String() = {初期選択肢}
                                CommonCode.配列の末尾に値を追加(
                                    リスト,
                                    Dalrorio.CATManager.大学生協リスト.Where(Function(x) x.事業連合 = cmb事業連合.SelectedItem).Select(Function(x) x.大学生協).ToArray)
                                Return リスト
                            End If
                        Case Else
                            Throw New Exception("大学生協スタッフ区分が不適切です")
                    End Select

                Case "事業連合"
                    Select Case cmb大学生協スタッフ区分.SelectedItem
                        Case 初期選択肢, "事業連合"
                            Return Nothing
                        Case "会員生協"
                            Dim リスト As String() = {初期選択肢}
                            ' A 事業連合 login is limited to rows of its own 事業連合, whatever the 事業連合
                            ' box shows.
                            CommonCode.配列の末尾に値を追加(
                                リスト,
                                Dalrorio.CATManager.大学生協リスト.Where( _
                                    Function(x) x.事業連合 = ログインした事業連合).Select(Function(x) x.大学生協).ToArray)
                            Return リスト
                        Case Else
                            Throw New Exception("大学生協スタッフ区分が不適切です")
                    End Select

                Case "会員生協"
                    Return {ログインした会員生協}

                Case Else
                    Throw New Exception("大学生協スタッフ区分が不適切です")
            End Select

        End Get
    End Property

    Public Sub cmb大学生協スタッフ区分を設定する(ByVal 選択値 As String)
        コンボボックスを設定する(cmb大学生協スタッフ区分, 大学生協スタッフ区分リスト, 選択値)
    End Sub
    Public Sub cmb事業連合を設定する(ByVal 選択値 As String)
        コンボボックスを設定する(cmb事業連合, 事業連合リスト, 選択値)
    End Sub
    Public Sub cmb会員生協を設定する(ByVal 選択値 As String)
        コンボボックスを設定する(cmb会員生協, 会員生協リスト, 選択値)
    End Sub
    Private Sub コンボボックスを設定する(ByRef コンボボックス As ComboBox, ByVal リスト As String(), ByVal 選択値 As String)
        コンボボックス.Items.Clear()

        ' Nothing or an empty array leaves the box cleared and disabled. Otherwise an empty 選択値
        ' picks the first item, and any other value is assigned to SelectedItem.
        If リスト Is Nothing OrElse リスト.Count = 0 Then
            コンボボックス.Enabled = False
        Else
            コンボボックス.Items.AddRange(リスト)
            コンボボックス.Enabled = True
            If 選択値 = "" Then
                コンボボックス.SelectedIndex = 0
            Else
                コンボボックス.SelectedItem = 選択値
            End If
        End If

    End Sub


End Class
