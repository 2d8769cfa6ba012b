' Each class here is one check against the Word document open in the running application, reached
' through the Office構造 passed to its constructor. The constructor stores an ID and the parameter
' list that GetArgments uses to split an argument string into positional values. 判定 parses the
' arguments, reads one property from App.ActiveDocument or App, and compares it with the expected
' value, returning False on any exception. 判定検査 reads the same property and hands it, or the
' exception message, to Get判定検査 together with the original argument string. The Setup and Remove
' patterns are left empty in every class.
Namespace Word基準

#Region "印刷設定"

    '' <summary>  印刷設定 </summary>
    Public Class 印刷設定_用紙サイズ_幅
        Inherits Office基準

        Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "印刷設定_用紙サイズ_幅"
            ' The order of parameters in this pattern fixes the indexes read in 判定: index 0 is the
            ' range start, 1 is the range end and 2 is the expected width.
            m_ArgmentsPattern判定 = "ByVal 開始位置 As Integer, ByVal 終了位置 As Integer, ByVal 幅 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim As2 As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                With App.ActiveDocument
                    ' The width is rounded to a whole number before comparing, so 幅 only has to
                    ' match to the nearest point. For example, 612.3 rounds to 612 and matches 幅 =
                    ' 612. Math.Round with 0 digits rounds halves to even, so 594.5 becomes 594
                    ' and not 595.
                    Return (Math.Round(.Range(Integer.Parse(As2(0)), _
                               Integer.Parse(As2(1))).PageSetup.PageWidth, 0) = As2(2))
                End With
            Catch ex As Exception
                ' A bad number in the arguments, an invalid range, or a COM error all end here.
                ' The check then fails instead of raising the error.
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim As2 As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                With App.ActiveDocument
                    ' The reported value is the rounded width that 判定 compared, not the raw
                    ' PageWidth, so the report lines up with the pass or fail result.
                    Return Get判定検査(Argments, _
                        Math.Round(.Range(Integer.Parse(As2(0)), _
                            Integer.Parse(As2(1))).PageSetup.PageWidth, 0))
                End With
            Catch ex As Exception
                ' On failure the exception text takes the place of the measured value, so the
                ' report shows why the property could not be read.
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        ''' <summary>
        ''' The application is fetched from the shared m_Office構造 on every access. Each check
        ''' therefore sees whichever document is active when it runs, not the one active when the
        ''' object was built.
        ''' </summary>
        Protected ReadOnly Property App() As Microsoft.Office.Interop.Word.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class

#End Region

#Region "図形"

    '' <summary>  図形 </summary>
    Public Class 図形Shapes_上位置
        Inherits Office基準

        Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "図形Shapes_上位置"
            ' Here the expected position comes first and the shape number second. The optional 誤差
            ' defaults to 0, and with that default the match must be exact.
            m_ArgmentsPattern判定 = "ByVal 位置 As Single, ByVal 図形番号 As Integer, Optional ByVal 誤差 As Single = 0"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' This passes when the distance between Top and 位置 is within 誤差. For example, Top
                ' 100.5 with 位置 100 and 誤差 1 gives 0.5 ≤ 1, which is True; with the default 誤差 0
                ' it is False. Shapes is indexed by 図形番号, so a number beyond the count throws and
                ' returns False.
                Return (Math.Abs(App.ActiveDocument.Shapes(CInt(ArgmentsArray(1))).Top - CSng(ArgmentsArray(0))) <= CSng(ArgmentsArray(2)))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Only the raw Top is reported. The tolerance plays no part in the report.
                Return Get判定検査(Argments, App.ActiveDocument.Shapes(CInt(ArgmentsArray(1))).Top)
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

    '' <summary>  図形 </summary>
    Public Class 図形Shapes_左位置
        Inherits Office基準

        Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "図形Shapes_左位置"
            m_ArgmentsPattern判定 = "ByVal 位置 As Single, ByVal 図形番号 As Integer, Optional ByVal 誤差 As Single = 0"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' This is the same tolerance test as the top-position check, applied to Left. For
                ' example, Left 72 with 位置 70 and 誤差 2 passes, and with 誤差 1 it fails.
                Return (Math.Abs(App.ActiveDocument.Shapes(CInt(ArgmentsArray(1))).Left - CSng(ArgmentsArray(0))) <= CSng(ArgmentsArray(2)))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.ActiveDocument.Shapes(CInt(ArgmentsArray(1))).Left)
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

    '' <summary>  図形 </summary>
    Public Class 図形Shapes_水平方向の配置
        Inherits Office基準

        Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "図形Shapes_水平方向の配置"
            ' Unlike the two position checks above, the shape number comes first here, and the
            ' expected value is a WdShapePosition member rather than a measurement.
            m_ArgmentsPattern判定 = "ByVal 図形番号 As Integer, ByVal 位置 As Word.WdShapePosition"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Left is compared directly with the enumeration value, with no tolerance. The
                ' check holds only when Left reads back exactly that value.
                Return (App.ActiveDocument.Shapes(CInt(ArgmentsArray(0))).Left = ArgmentsArray(1))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.ActiveDocument.Shapes(CInt(ArgmentsArray(0))).Left)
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

    '' <summary> 図形 </summary>
    Public Class 図形_位置
        Inherits Office基準

        Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "図形_位置"
            ' This check uses InlineShapes, not floating Shapes, so 図形番号 counts only pictures
            ' placed in the text flow.
            m_ArgmentsPattern判定 = "ByVal 図形番号 As Integer, ByVal 開始位置 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim As2 As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

                ' Range.Start is the character offset of the inline shape from the start of the
                ' document. A picture placed as the very first character has Start 0.
                Return (App.ActiveDocument.InlineShapes(As2(0)).Range.Start = As2(1))

            Catch ex As Exception
                Return False
            End Try

        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim As2 As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

                ' The reported value is the same start offset that 判定 compares.
                Return Get判定検査(Argments, _
                                   App.ActiveDocument.InlineShapes(As2(0)).Range.Start)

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

    '' <summary>  図形 </summary>
    Public Class 図形_数
        Inherits Office基準

        Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "図形_数"
            m_ArgmentsPattern判定 = "ByVal 数 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim As2 As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' Only inline shapes are counted. A document with two inline pictures and one
                ' floating text box gives 2, so floating shapes cannot make this check pass.
                Return (App.ActiveDocument.InlineShapes.Count = As2(0))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim As2 As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

                ' The count reported is the same inline-shape count that 判定 compares against 数.
                Return Get判定検査(Argments, _
                                   App.ActiveDocument.InlineShapes.Count)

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

    '' <summary>  図形 </summary>
    Public Class 図形_色の効果
        Inherits Office基準

        Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "図形_色の効果"
            m_ArgmentsPattern判定 = "ByVal 図形番号 As Integer, ByVal 色の効果 As Microsoft.Office.Core.MsoPictureColorType"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim As2 As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' PictureFormat.ColorType is compared with the given MsoPictureColorType. An
                ' inline shape without picture formatting throws, and the check returns False.
                Return (App.ActiveDocument.InlineShapes(As2(0)).PictureFormat.ColorType = As2(1))
            Catch ex As Exception
                Return False
            End Try

        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim As2 As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

                Return Get判定検査(Argments, _
                                   App.ActiveDocument.InlineShapes(As2(0)).PictureFormat.ColorType)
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

    ''<Command> 表示」-「ツールバー」-「図形描画
    Public Class 図形描画ボタン
        Inherits Office基準

        Private EventCtrl1 As Microsoft.Office.Core.CommandBarButton
        Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "図形描画ボタン"
            m_ArgmentsPattern判定 = "ByVal 判定 As Boolean"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim As2 As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' This line reads as (field = "図形描画ボタン") = 判定. It passes when whether a click was
                ' recorded matches the expected Boolean. For example, 判定 True passes only after a
                ' recorded click, and 判定 False passes only while none is recorded.
                If m_図形描画ボタンの結果 = "図形描画ボタン" = As2(0) Then
                    Return True
                End If

                Return False
            Catch ex As Exception
                Return False
            End Try

        End Function

        ''' <summary>
        ''' When this handler is called, it stores the marker string that 判定 tests for, so a click
        ''' made before the check can be seen afterwards.
        ''' </summary>
        Private Sub EventCtrl1_Click(ByVal Ctrl As Microsoft.Office.Core.CommandBarButton, _
    ByRef CancelDefault As Boolean)

            m_図形描画ボタンの結果 = "図形描画ボタン"
        End Sub
        ''' <summary>
        ''' Once set, the marker stays set for the life of the object, because nothing in the class
        ''' clears it.
        ''' </summary>
        Private m_図形描画ボタンの結果 As String
    End Class

    '' <summary> 図形 </summary>
    Public Class 図表_ノード数
        Inherits Office基準

        Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "図表_ノード数"
            m_ArgmentsPattern判定 = "ByVal 図形番号 As Integer, ByVal ノード数 As Integer"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' If the indexed shape is not a diagram, reading Diagram fails and the exception
                ' path returns False.
                Return (App.ActiveDocument.Shapes(CInt(ArgmentsArray(0))).Diagram.Nodes.Count = ArgmentsArray(1))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.ActiveDocument.Shapes(CInt(ArgmentsArray(0))).Diagram.Nodes.Count)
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

    '' <summary> 図形 </summary>
    Public Class 図表_ノード文字列_Like
        Inherits Office基準

        Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "図表_ノード文字列_Like"
            m_ArgmentsPattern判定 = "ByVal 図形番号 As Integer, ByVal ノード番号 As Integer, ByVal 文字列 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' The Like operator lets the expected text be a pattern with * ? # and [ ]
                ' wildcards. For example, "Sales*" matches a node whose text is "Sales team".
                Return (App.ActiveDocument.Shapes(CInt(ArgmentsArray(0))).Diagram.Nodes(CInt(ArgmentsArray(1))).TextShape.TextFrame.TextRange.Text Like ArgmentsArray(2))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' The full node text is reported, not the pattern result, so a mismatch can be
                ' compared by eye with the pattern.
                Return Get判定検査(Argments, App.ActiveDocument.Shapes(CInt(ArgmentsArray(0))).Diagram.Nodes(CInt(ArgmentsArray(1))).TextShape.TextFrame.TextRange.Text)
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

    '' <summary> 図形 </summary>
    Public Class 図表_種類
        Inherits Office基準

        Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "図表_種類"
            m_ArgmentsPattern判定 = "ByVal 図形番号 As Integer, ByVal 種類 As Microsoft.Office.Core.MsoDiagramType"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Diagram.Type is compared with the given MsoDiagramType member. As with the node
                ' checks, a shape that is not a diagram fails.
                Return (App.ActiveDocument.Shapes(CInt(ArgmentsArray(0))).Diagram.Type = ArgmentsArray(1))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim ArgmentsArray As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Return Get判定検査(Argments, App.ActiveDocument.Shapes(CInt(ArgmentsArray(0))).Diagram.Type)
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

#End Region

#Region "封筒"

    Public Class 封筒_差出人住所を印刷しない
        Inherits Office基準

        Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "封筒_差出人住所を印刷しない"
            m_ArgmentsPattern判定 = "ByVal 判定 As Boolean"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim As2 As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                Dim pb As Integer
                ' The Boolean argument is turned into 1 or 0 because the dialog field holds a
                ' number, not a Boolean.
                If As2(0) = True Then
                    pb = 1
                Else
                    pb = 0
                End If
                ' CObj forces late binding, because fields specific to one dialog, such as
                ' EnvOmitReturn, are not exposed on the typed Dialog object. The setting is read
                ' without showing the dialog.
                Return (CObj(App.Dialogs(Microsoft.Office.Interop.Word.WdWordDialog.wdDialogToolsCreateEnvelope)).EnvOmitReturn = pb)
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim As2 As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

                ' The raw numeric setting is reported, so the report shows 1 or 0 rather than True
                ' or False.
                Return Get判定検査(Argments, _
                                   CObj(App.Dialogs(Microsoft.Office.Interop.Word.WdWordDialog.wdDialogToolsCreateEnvelope)).EnvOmitReturn)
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

    '' <summary> 封筒 </summary>
    Public Class 封筒_幅
        Inherits Office基準

        Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "封筒_幅"
            ' Unlike the width check under 印刷設定, this one picks the page setup by section number
            ' instead of by character range.
            m_ArgmentsPattern判定 = "ByVal セクション番号 As Integer, ByVal 幅 As Single"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim As2 As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                ' The comparison is exact Single equality with no rounding. A width of 611.95
                ' fails against 幅 = 612, while the range-based width check would round it to 612
                ' and pass.
                Return (App.ActiveDocument.Sections(As2(0)).PageSetup.PageWidth = _
                        Single.Parse(As2(1)))
            Catch ex As Exception
                Return False
            End Try

        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim As2 As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)

                Return Get判定検査(Argments, _
                                   App.ActiveDocument.Sections(As2(0)).PageSetup.PageWidth)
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

#End Region

#Region "文"

    Public Class 文_Like
        Inherits Office基準

        Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office基準ID = "文_Like"
            m_ArgmentsPattern判定 = "ByVal 段落番号 As Integer, ByVal 文番号 As Integer, ByVal v文 As String"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim As2 As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                With App.ActiveDocument
                    ' The sentence number counts within the chosen paragraph, not within the whole
                    ' document. The pattern must cover the whole sentence text, so ending it with
                    ' * tolerates trailing spaces or punctuation.
                    Return (.Paragraphs(As2(0)).Range.Sentences(As2(1)).Text Like As2(2))
                End With
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim As2 As ArrayList = GetArgments(Argments, m_ArgmentsPattern判定)
                With App.ActiveDocument
                    ' The sentence text is reported as Word returns it, which helps explain why a
                    ' Like pattern did not match.
                    Return Get判定検査(Argments, _
                        .Paragraphs(As2(0)).Range.Sentences(As2(1)).Text)
                End With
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

#End Region

End Namespace
