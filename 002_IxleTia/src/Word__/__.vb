Namespace Word基準
    ''' <summary>
    ''' Checks that one floating shape in the active Word document is anchored at an expected
    ''' character position. The constructor fills the base-class fields that drive argument parsing
    ''' and reporting.
    ''' </summary>
    Public Class 図形Shapes_アンカー
        Inherits Office基準

        Public Sub New(Office構造 As IxleTia.Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "図形Shapes_アンカー"
            ' Expected argument order is the anchor start position, then the shape number.
            m_ArgmentsPattern判定 = "ByVal アンカー開始位置 As Integer, ByVal 図形番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        ''' <summary>
        ''' The second parsed argument selects the shape and goes through CInt because ArrayList
        ''' items are Object. The anchor's Start is then compared with the first argument. A shape
        ''' number outside the collection, a missing document or a parse failure throws and yields
        ''' False instead of an error.
        ''' </summary>
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return (App.ActiveDocument.Shapes(CInt(ArgmentsArray(1))).Anchor.Start = ArgmentsArray(0))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reports the actual anchor start, not a Boolean, so a mismatch shows where the
                ' shape really sits; on failure the exception text is reported in its place.
                Return Get判定検査(Argments, App.ActiveDocument.Shapes(CInt(ArgmentsArray(1))).Anchor.Start)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        ''' <summary>
        ''' Read through the shared Office構造 on each call, so every check acts on whichever document
        ''' is active at that moment.
        ''' </summary>
        Protected ReadOnly Property App() As Microsoft.Office.Interop.Word.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Checks the text wrapping type of one floating shape against an expected integer value, using
    ''' the same parse-then-compare flow as the anchor check.
    ''' </summary>
    Public Class 図形Shapes_文字列の折り返し
        Inherits Office基準

        Public Sub New(Office構造 As IxleTia.Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "図形Shapes_文字列の折り返し"
            ' Expected argument order is the wrap type as an Integer, then the shape number.
            m_ArgmentsPattern判定 = "ByVal 文字列の折り返し As Integer, ByVal 図形番号 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' WrapFormat.Type is a Word wrap-type enumeration, so it matches the parsed
                ' integer by its underlying numeric value; a bad shape number gives False.
                Return (App.ActiveDocument.Shapes(CInt(ArgmentsArray(1))).WrapFormat.Type = ArgmentsArray(0))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' The wrap type is reported as found, so the report shows the number Word holds
                ' for it.
                Return Get判定検査(Argments, App.ActiveDocument.Shapes(CInt(ArgmentsArray(1))).WrapFormat.Type)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
        Protected ReadOnly Property App() As Microsoft.Office.Interop.Word.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Checks how many floating shapes the active document holds. It takes one count argument and
    ''' has no shape number.
    ''' </summary>
    Public Class 図形Shapes_数
        Inherits Office基準

        Public Sub New(Office構造 As IxleTia.Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "図形Shapes_数"
            m_ArgmentsPattern判定 = "ByVal 数 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim Parts As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Document.Shapes holds floating shapes only. Pictures and shapes placed inline
                ' with text belong to InlineShapes and are not counted here. Any error returns
                ' False.
                Return If(App.ActiveDocument.Shapes.Count = Parts(0), True, False)
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim Parts As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Reports the actual count, so a mismatch shows the number found.
                Return Get判定検査(Argments, App.ActiveDocument.Shapes.Count)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        ''' <summary>
        ''' Same accessor as in the other checks, so this one also follows the currently active
        ''' document.
        ''' </summary>
        Protected ReadOnly Property App() As Microsoft.Office.Interop.Word.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class

End Namespace
