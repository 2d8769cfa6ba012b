' Checks the text color of a shape on a design's slide master, not on an ordinary slide, against
' an expected RGB integer. 判定 returns the match, and 判定検査 reports the actual RGB value.
Namespace PowerPoint基準
        Public Class スライドマスタ_図形_フォントの色
            Inherits Office基準
            Sub New(ByVal Office構造 As PowerPoint構造)
                MyBase.New(Office構造)
                m_Office基準ID = "スライドマスタ_図形_フォントの色"
                m_ArgmentsPattern判定 = "ByVal 色 As Integer, ByVal 図形番号 As Integer, ByVal デザイン番号 As Integer"
                m_ArgmentsPatternSetup = ""
                m_ArgmentsPatternRemove = ""
                m_備考 = ""
            End Sub
            Public Overrides Function 判定(ByVal Argments As String) As Boolean
                Try
                    Dim vArgment As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                    ' Indices run 2 design, 1 shape and 0 color. The RGB value packs red +
                    ' green*256 + blue*65536, so pure red is 255 and pure blue is 16711680. The
                    ' decimal string argument is converted implicitly for the comparison.
                    Return (App.ActivePresentation.Designs(Integer.Parse(vArgment(2))).SlideMaster.Shapes(Integer.Parse(vArgment(1))).TextFrame.TextRange.Font.Color.RGB = vArgment(0))
                Catch ex As Exception
                    Return False
                End Try
            End Function

            Public Overrides Function 判定検査(ByVal Argments As String) As String
                Try
                    Dim vArgment As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                    ' Reports the packed integer, so a mismatch shows as one decimal number rather
                    ' than separate channels.
                    Return Get判定検査(Argments, App.ActivePresentation.Designs(Integer.Parse(vArgment(2))).SlideMaster.Shapes(Integer.Parse(vArgment(1))).TextFrame.TextRange.Font.Color.RGB)
                Catch ex As Exception
                    Return Get判定検査(Argments, ex.Message)
                End Try
            End Function
            Protected ReadOnly Property App As Microsoft.Office.Interop.PowerPoint.Application
                Get
                    Return CType(m_Office構造.App, Microsoft.Office.Interop.PowerPoint.Application)
                End Get
            End Property
        End Class
End Namespace
