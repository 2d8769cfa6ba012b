' Checks that a shape copied sideways kept the original's size and vertical position. The source
' and target shapes on one slide must match in width, height and Top, while Left is not compared.
' 判定 returns the result, and 判定検査 reports all four measured values as one text line.
Namespace PowerPoint基準
        Public Class 図形_左右方向にコピー
            Inherits Office基準
            Sub New(ByVal Office構造 As PowerPoint構造)
                MyBase.New(Office構造)
                m_Office基準ID = "図形_左右方向にコピー"
                ' The slide number is declared optional with a default of 1 and sits last, at
                ' index 2, where both methods read it.
                m_ArgmentsPattern判定 = "ByVal コピー元図形番号 As Integer, ByVal コピー先図形番号 As Integer, Optional ByVal スライド番号 As Integer = 1"
                m_ArgmentsPatternSetup = ""
                m_ArgmentsPatternRemove = ""
                m_備考 = ""
            End Sub
            Public Overrides Function 判定(ByVal Argments As String) As Boolean
                Try
                    Dim vArgment As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                    Dim vSourceObj As Microsoft.Office.Interop.PowerPoint.Shape = App.ActivePresentation.Slides(Integer.Parse(vArgment(2))).Shapes(Integer.Parse(vArgment(0)))
                    ' System.Drawing.Size holds integers, so the Single width and height are
                    ' rounded on conversion. For example, widths 100.4 and 100.2 both become 100
                    ' and count as equal.
                    Dim vSourceSize As New System.Drawing.Size(vSourceObj.Width, vSourceObj.Height)
                    Dim vSourceTop As Single = vSourceObj.Top
                    Dim vTargetObj As Microsoft.Office.Interop.PowerPoint.Shape = App.ActivePresentation.Slides(Integer.Parse(vArgment(2))).Shapes(Integer.Parse(vArgment(1)))
                    Dim vTargetSize As New System.Drawing.Size(vTargetObj.Width, vTargetObj.Height)
                    ' Top stays a Single and is compared exactly, so 50.0 against 50.1 fails even
                    ' though sizes within rounding pass.
                    Dim vTargetTop As Single = vTargetObj.Top
                    ' If the same index is given for source and target, the shape is compared with
                    ' itself and passes whenever it exists.
                    Return (vSourceSize.Equals(vTargetSize) AndAlso vSourceTop = vTargetTop)
                Catch ex As Exception
                    Return False
                End Try
            End Function
            Public Overrides Function 判定検査(ByVal Argments As String) As String
                Try
                    Dim vArgment As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                    Dim vSourceObj As Microsoft.Office.Interop.PowerPoint.Shape = App.ActivePresentation.Slides(Integer.Parse(vArgment(2))).Shapes(Integer.Parse(vArgment(0)))
                    Dim vSourceSize As New System.Drawing.Size(vSourceObj.Width, vSourceObj.Height)
                    Dim vSourceTop As Single = vSourceObj.Top
                    Dim vTargetObj As Microsoft.Office.Interop.PowerPoint.Shape = App.ActivePresentation.Slides(Integer.Parse(vArgment(2))).Shapes(Integer.Parse(vArgment(1)))
                    Dim vTargetSize As New System.Drawing.Size(vTargetObj.Width, vTargetObj.Height)
                    Dim vTargetTop As Single = vTargetObj.Top
                    ' Size.ToString renders as {Width=..., Height=...}, so the report reads like
                    ' SourceSize:{Width=100, Height=50} =TargetSize:... followed by both Top
                    ' values.
                    Return Get判定検査(Argments, "SourceSize:" & vSourceSize.ToString & " =TargetSize:" & vTargetSize.ToString & " SourceTop:" & vSourceTop & " =TargetTop:" & vTargetTop)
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
