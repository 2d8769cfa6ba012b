' Defines checks that test formatting and field codes in the active Word document, each a subclass
' of Office基準. Each constructor sets an ID and an argument-pattern string. 判定 parses the caller's
' argument string with CommonCode.GetArgments against that pattern, reads one value from
' App.ActiveDocument and returns a Boolean comparison. 判定検査 reads the same value and hands it,
' with the raw arguments, to Get判定検査. On any exception 判定 returns False, while 判定検査 reports the
' exception message in place of the value.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core

Namespace Word基準

#Region "文書構造"

    Public Class フォント名 : Inherits Office基準
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "フォント名"
            ' This pattern is the parse spec for GetArgments: item 0 and item 1 become the Range
            ' start and end, and item 2 is the expected font name.
            m_ArgmentsPattern判定 = "ByVal 開始位置 As Integer, ByVal 終了位置 As Integer, ByVal フォント名 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Range takes Word character positions, so arguments "0, 5, ..." cover the first
                ' five characters of the document.
                With App.ActiveDocument.Range(ArgmentsArray.Item(0), ArgmentsArray.Item(1))
                    Return .Font.Name = ArgmentsArray.Item(2)
                End With
            Catch ex As Exception
                ' Unparsable arguments or positions outside the document also land here, so a
                ' failed lookup looks the same as a mismatch.
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                With App.ActiveDocument.Range(ArgmentsArray.Item(0), ArgmentsArray.Item(1))
                    Return Get判定検査(Argments, .Font.Name)
                End With
            Catch ex As Exception
                ' The exception text stands where the read value would go, so the report shows why
                ' the check could not be evaluated.
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        ''' <summary>
        ''' The Word application is fetched from the shared Office構造 on every access rather than
        ''' cached.
        ''' </summary>
        Protected ReadOnly Property App As Word.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class

    Public Class フォント影 : Inherits Office基準
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "フォント影"

            m_ArgmentsPattern判定 = "ByVal 開始位置 As Integer, ByVal 終了位置 As Integer, ByVal 判定 As Boolean"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""

            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                With App.ActiveDocument.Range(ArgmentsArray.Item(0), ArgmentsArray.Item(1))
                    ' Word returns Shadow as an integer flag, and it is compared here with the
                    ' parsed Boolean through VB's implicit conversion.
                    Return .Font.Shadow = ArgmentsArray.Item(2)
                End With
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                With App.ActiveDocument.Range(ArgmentsArray.Item(0), ArgmentsArray.Item(1))
                    Return Get判定検査(Argments, .Font.Shadow)
                End With
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App As Word.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class
#End Region

#Region "フィールド"

    Public Class フッター_フィールド_コード_Like : Inherits Office基準
        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)

            m_Office基準ID = "フッター_フィールド_コード_Like"

            ' The ArrayList indexes follow this order: セクション番号 is item 0, フィールド番号 item 1, コード item
            ' 2 and インデックス item 3, which defaults to 1 when omitted.
            m_ArgmentsPattern判定 = "ByVal セクション番号 As Integer, ByVal フィールド番号 As Integer, ByVal コード As String, Optional ByVal インデックス As Word.WdHeaderFooterIndex = 1"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""

            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Like applies VB wildcard matching, so コード may use *, ?, # or [ ]. For example,
                ' "*PAGE*" matches a code text of " PAGE \* MERGEFORMAT ". Sections and Fields are
                ' indexed from 1.
                Return App.ActiveDocument.Sections(ArgmentsArray.Item(0)).Footers(ArgmentsArray.Item(3)).Range.Fields(ArgmentsArray.Item(1)).Code.Text Like ArgmentsArray.Item(2)
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' The full field code text is reported so a failing pattern can be compared
                ' against it.
                Return Get判定検査(Argments, App.ActiveDocument.Sections(ArgmentsArray.Item(0)).Footers(ArgmentsArray.Item(3)).Range.Fields(ArgmentsArray.Item(1)).Code.Text)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App As Word.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class

#End Region

End Namespace
