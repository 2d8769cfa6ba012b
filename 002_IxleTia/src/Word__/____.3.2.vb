' Checks that a multi-part selection in the active Word document covers exactly a given set of
' character ranges. 判定 turns two space-separated lists into paired start and end ranges, which it
' holds in the nested 範囲c collection. It then toggles bold on the current selection with BoldRun
' and walks every character from the smallest start to the largest end. Each character inside a
' range must be bold, and each character outside must not be. The Finally block removes bold from
' that whole span again.
Imports Microsoft.Office.Interop

Namespace Word基準
Public Class 複数選択
    Inherits Office基準

    Public Sub New(ByVal Office構造 As Office構造)

        MyBase.New(Office構造)

        m_Office基準ID = "複数選択"
        ' Item i of the start list pairs with item i of the end list. If the end list is shorter
        ' than the start list, the loop throws and the check returns False.
        m_ArgmentsPattern判定 = "ByVal 開始配列スペース区切り As String, ByVal 終了配列スペース区切り As String"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""

    End Sub

    Public Overrides Function 判定(ByVal Argments As String) As Boolean

        Dim objRange As New 範囲c

        Try

            Dim l As ArrayList : l = IxleTia.CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            Dim 開始配列スペース区切り As String() : 開始配列スペース区切り = l.Item(0).ToString.Split(" ")
            Dim 終了配列スペース区切り As String() : 終了配列スペース区切り = l.Item(1).ToString.Split(" ")

            For i As Integer = 0 To UBound(開始配列スペース区切り)

                objRange.Add(New 範囲(開始配列スペース区切り(i), 終了配列スペース区切り(i)))

            Next

            App.Selection.BoldRun()

            ' Example: starts "0 10" and ends "5 12" give the span 0 to 12. Positions 0–4 and
            ' 10–11 must then be bold, and positions 5–9 must not be.
            For i As Integer = objRange.全範囲.開始 To objRange.全範囲.終了 - 1

                Dim objMojiRange As Word.Range
                objMojiRange = App.ActiveDocument.Range(i, i + 1)

                ' Empty characters, half-width spaces and full-width spaces are skipped, so blanks
                ' never decide the result.
                If (objMojiRange.Text <> "") AndAlso (objMojiRange.Text <> " ") AndAlso (objMojiRange.Text <> "　") Then

                    ' A position equal to a range's end counts as outside.
                    If objRange.範囲かどうか(i) Then

                        If objMojiRange.Bold = False Then Return False

                    Else

                        If objMojiRange.Bold = True Then Return False

                    End If

                End If

            Next

            Return True

        Catch ex As Exception

            Return False

        Finally

            ' This runs on success, failure and exception alike, and it also clears any bold that
            ' was in the span before the check. The Count guard keeps the span from being computed
            ' over an empty collection.
            If objRange.Count > 0 Then App.ActiveDocument.Range(objRange.全範囲.開始, objRange.全範囲.終了).Bold = False

        End Try

    End Function

    Public Overrides Function 判定検査(ByVal Argments As String) As String

        Try

            Dim l As ArrayList : l = IxleTia.CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

            ' The value reported here is the active document's inline-shape count.
            Return Get判定検査(Argments, App.ActiveDocument.InlineShapes.Count)

        Catch ex As Exception

            Return Get判定検査(Argments, ex.Message)

        End Try

    End Function

    Protected ReadOnly Property App As Microsoft.Office.Interop.Word.Application
        Get
            Return m_Office構造.App
        End Get
    End Property

    Private Class 範囲c
        Inherits System.Collections.CollectionBase

        Private m_全範囲 As 範囲

        Default Public Property Item(ByVal ID As Integer) As 範囲
            Get
                Return CType(List.Item(ID), 範囲)
            End Get
            Set(ByVal value As 範囲)
                List.Item(ID) = value
            End Set
        End Property

        Public Sub Add(ByVal 範囲 As 範囲)
            List.Add(範囲)
        End Sub

        ''' <summary>
        ''' Holds the smallest start and the largest end over all ranges, computed on the first read
        ''' and then cached. Ranges added after that first read are not reflected, so 判定 adds every
        ''' range before it reads this.
        ''' </summary>
        Public ReadOnly Property 全範囲() As 範囲
            Get

                If m_全範囲 Is Nothing Then

                    Dim 開始かも As Integer? = Nothing
                    Dim 終了かも As Integer? = Nothing

                    For Each objRange As 範囲 In List

                        With objRange

                            If 開始かも.HasValue Then

                                If .開始 < 開始かも Then 開始かも = .開始

                            Else

                                開始かも = .開始

                            End If

                            If 終了かも.HasValue Then

                                If .終了 > 終了かも Then 終了かも = .終了

                            Else

                                終了かも = .終了

                            End If

                        End With

                    Next

                    m_全範囲 = New 範囲(開始かも, 終了かも)

                End If

                Return m_全範囲

            End Get
        End Property

        ''' <summary>
        ''' Applies a half-open test to each range. Overlapping ranges are allowed, because the
        ''' first match returns True.
        ''' </summary>
        Public Function 範囲かどうか(ByVal Position As Integer) As Boolean

            For Each objRange As 範囲 In List

                If Position >= objRange.開始 AndAlso Position < objRange.終了 Then Return True

            Next

            Return False

        End Function

    End Class

    Private Class 範囲

        Private m_開始 As Integer
        Private m_終了 As Integer

        Public Sub New(ByVal 開始 As Integer, ByVal 終了 As Integer)
            m_開始 = 開始
            m_終了 = 終了
        End Sub

        Public Property 開始() As Integer
            Get
                Return m_開始
            End Get
            Set(ByVal value As Integer)
                m_開始 = value
            End Set
        End Property

        Public Property 終了() As Integer
            Get
                Return m_終了
            End Get
            Set(ByVal value As Integer)
                m_終了 = value
            End Set
        End Property

    End Class

End Class
End Namespace
