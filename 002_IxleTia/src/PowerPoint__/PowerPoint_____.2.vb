' Two layout checks compare the positions and sizes of two shapes on one slide, read from the
' active presentation through the PowerPoint構造 application. Each 判定 parses the arguments with its
' pattern and fetches both shapes by number. It then derives edges or sizes and returns True only
' when every condition holds; any exception means False. Each 判定検査 repeats the same reads and
' lists every compared value in one report string for Get判定検査, so the two methods must be changed
' together when a condition changes.
Imports System.Drawing
Imports Microsoft.Office.Interop

Namespace PowerPoint基準
    ''' <summary>
    ''' Tests that the first shape sits to the left of the second: its right edge must not pass the
    ''' second shape's left edge, and both its top and bottom must be at or below the second
    ''' shape's.
    ''' </summary>
    Public Class 図形_左右に並べる
        Inherits Office基準

        Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "図形_左右に並べる"
            m_ArgmentsPattern判定 = "ByVal 左図形番号 As Integer, ByVal 右図形番号 As Integer, Optional ByVal スライド番号 As Integer = 1"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
            Get
                Return m_Office構造.App
            End Get
        End Property

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim s As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' Item 2 is the slide, the last parameter in the pattern, which declares it
                ' optional with a default of 1; items 0 and 1 pick the left and right shapes.
                Dim shape1 As Microsoft.Office.Interop.PowerPoint.Shape = App.ActivePresentation.Slides.Item(Integer.Parse(s.Item(2))).Shapes.Item(Integer.Parse(s.Item(0)))
                Dim shape2 As Microsoft.Office.Interop.PowerPoint.Shape = App.ActivePresentation.Slides.Item(Integer.Parse(s.Item(2))).Shapes.Item(Integer.Parse(s.Item(1)))

                Dim iTop1 As Single = shape1.Top
                ' Edges are derived from Top and Left plus Height and Width; for example, a shape
                ' at Left 10 with Width 50 has a right edge of 60, which passes against a second
                ' shape at Left 60 because the test uses <=.
                Dim iBottom1 As Single = iTop1 + shape1.Height
                Dim iRight1 As Single = shape1.Left + shape1.Width

                Dim iTop2 As Single = shape2.Top
                Dim iBottom2 As Single = shape2.Top + shape2.Height
                Dim iLeft2 As Single = shape2.Left

                ' Top and bottom both use >=, so with equal heights the shapes pass only when
                ' their tops are equal; for example, tops 20 and 20 with height 30 give bottoms 50
                ' and 50 and pass.
                Return (iTop1 >= iTop2) AndAlso (iBottom1 >= iBottom2) AndAlso (iRight1 <= iLeft2)
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim s As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Dim shape1 As Microsoft.Office.Interop.PowerPoint.Shape = App.ActivePresentation.Slides.Item(Integer.Parse(s.Item(2))).Shapes.Item(Integer.Parse(s.Item(0)))
                Dim shape2 As Microsoft.Office.Interop.PowerPoint.Shape = App.ActivePresentation.Slides.Item(Integer.Parse(s.Item(2))).Shapes.Item(Integer.Parse(s.Item(1)))

                Dim iTop1 As Single = shape1.Top
                Dim iBottom1 As Single = iTop1 + shape1.Height
                Dim iRight1 As Single = shape1.Left + shape1.Width

                Dim iTop2 As Single = shape2.Top
                Dim iBottom2 As Single = shape2.Top + shape2.Height
                Dim iLeft2 As Single = shape2.Left

                ' The report names each compared pair with its operator, in the same order as the
                ' three conditions in 判定.
                Return Get判定検査(Argments, "LeftTop:" & iTop1 & " >=RightTop:" & iTop2 & " LeftBottom:" & iBottom1 & " >=RightBottom:" & iBottom2 & " LeftRight:" & iRight1 & " <=RightLeft:" & iLeft2)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
    End Class
    ''' <summary>
    ''' Tests that the target shape is a vertical copy of the source: it must have the same size and
    ''' the same Left, whatever its Top is.
    ''' </summary>
    Public Class 図形_上下方向にコピー
        Inherits Office基準

        Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "図形_上下方向にコピー"
            m_ArgmentsPattern判定 = "ByVal コピー元図形番号 As Integer, ByVal コピー先図形番号 As Integer, Optional ByVal スライド番号 As Integer = 1"
            m_ArgmentsPatternSetup = ""
            m_ArgmentsPatternRemove = ""
            m_備考 = ""
        End Sub

        Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
            Get
                Return m_Office構造.App
            End Get
        End Property

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim s As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Dim shape1 As Microsoft.Office.Interop.PowerPoint.Shape = App.ActivePresentation.Slides.Item(s.Item(2)).Shapes.Item(s.Item(0))
                ' System.Drawing.Size holds integers, so Width and Height are rounded to whole
                ' numbers before comparing; for example, widths 100.4 and 99.6 both become 100 and
                ' count as equal, while Left is compared exactly as a Single.
                Dim size1 As Size = New Size(shape1.Width, shape1.Height)
                Dim left1 As Single = shape1.Left

                Dim shape2 As Microsoft.Office.Interop.PowerPoint.Shape = App.ActivePresentation.Slides.Item(s.Item(2)).Shapes.Item(s.Item(1))
                Dim size2 As Size = New Size(shape2.Width, shape2.Height)
                Dim left2 As Single = shape2.Left

                Return size1.Equals(size2) AndAlso (left1 = left2)
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim s As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                Dim shape1 As Microsoft.Office.Interop.PowerPoint.Shape = App.ActivePresentation.Slides.Item(s.Item(2)).Shapes.Item(s.Item(0))
                Dim size1 As Size = New Size(shape1.Width, shape1.Height)
                Dim left1 As Single = shape1.Left

                Dim shape2 As Microsoft.Office.Interop.PowerPoint.Shape = App.ActivePresentation.Slides.Item(s.Item(2)).Shapes.Item(s.Item(1))
                Dim size2 As Size = New Size(shape2.Width, shape2.Height)
                Dim left2 As Single = shape2.Left

                ' Size.ToString prints the rounded width and height, so the report shows the
                ' values that were actually compared.
                Return Get判定検査(Argments, "SourceSize:" & size1.ToString & " =TargetSize:" & size2.ToString & " SourceLeft:" & left1 & " =TargetLeft:" & left2)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function
    End Class
End Namespace
