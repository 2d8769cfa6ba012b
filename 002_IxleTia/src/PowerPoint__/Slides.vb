' Checks slide properties in the active presentation: layout, whether master background and master
' shapes are followed, the background fill's gradient preset, colour type and style, and the slide
' count. Each class inherits Office基準, stores its ID and argument pattern in the constructor and
' overrides 判定 and 判定検査. 判定 parses the arguments with CommonCode.GetArgments, takes the slide from
' Box(1) where needed, reads one property and compares it with Box(0), returning False on any
' exception; 判定検査 passes the value read, or the exception message, to Get判定検査. Only reads happen,
' so Setup and Remove patterns stay empty.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop

Namespace PowerPoint基準
Public Class スライド_レイアウト
    Inherits Office基準

    Public Sub New(Office構造 As PowerPoint構造)
        MyBase.New(Office構造)
        m_Office基準ID = "スライド_レイアウト"
        ' The expected layout comes first and the slide number second, which is why 判定 indexes the
        ' slide with Box(1) and compares with Box(0).
        m_ArgmentsPattern判定 = "ByVal レイアウト As PpSlideLayout, ByVal スライド番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(Argments As String) As Boolean
        Try
            Dim Box As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' Slides is 1-based: slide number 0, a number past Slides.Count, or text Integer.Parse
            ' rejects all throw and give False.
            Return (App.ActivePresentation.Slides(Integer.Parse(CStr(Box(1)))).Layout = Box(0))

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As String) As String
        Try
            Dim Box As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' The PpSlideLayout value is handed on as read, so how it is shown is left to Get判定検査.
            Return Get判定検査(Argments, App.ActivePresentation.Slides(Integer.Parse(CStr(Box(1)))).Layout)

        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Read from m_Office構造 on each call, so the checks follow whatever application that object
    ''' holds at the time.
    ''' </summary>
    Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
        Get
            Return m_Office構造.App
        End Get
    End Property

End Class
Public Class スライド_マスターの背景を適用する
    Inherits Office基準

    Public Sub New(Office構造 As PowerPoint構造)
        MyBase.New(Office構造)
        m_Office基準ID = "スライド_マスターの背景を適用する"
        ' The expected value is declared as MsoTriState rather than Boolean, matching the
        ' tri-state value FollowMasterBackground returns.
        m_ArgmentsPattern判定 = "ByVal 判定 As MsoTriState, ByVal スライド番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(Argments As String) As Boolean
        Try
            Dim Box As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' The slide's FollowMasterBackground value is compared with Box(0) as given.
            Return (App.ActivePresentation.Slides(Integer.Parse(CStr(Box(1)))).FollowMasterBackground = Box(0))

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As String) As String
        Try
            Dim Box As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, App.ActivePresentation.Slides(Integer.Parse(CStr(Box(1)))).FollowMasterBackground)

        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
        Get
            Return m_Office構造.App
        End Get
    End Property

End Class
Public Class スライド_マスターの図形を表示する
    Inherits Office基準

    Public Sub New(Office構造 As PowerPoint構造)
        MyBase.New(Office構造)
        m_Office基準ID = "スライド_マスターの図形を表示する"
        ' Same argument layout as the master background check: the tri-state expectation first,
        ' the slide number second.
        m_ArgmentsPattern判定 = "ByVal 判定 As MsoTriState, ByVal スライド番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(Argments As String) As Boolean
        Try
            Dim Box As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' DisplayMasterShapes is read from the individual slide, so slides sharing one master
            ' can give different results.
            Return (App.ActivePresentation.Slides(Integer.Parse(CStr(Box(1)))).DisplayMasterShapes = Box(0))

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As String) As String
        Try
            Dim Box As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, App.ActivePresentation.Slides(Integer.Parse(CStr(Box(1)))).DisplayMasterShapes)

        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
        Get
            Return m_Office構造.App
        End Get
    End Property

End Class
Public Class スライド_既定のグラデーションのタイプ
    Inherits Office基準

    Public Sub New(Office構造 As PowerPoint構造)
        MyBase.New(Office構造)
        m_Office基準ID = "スライド_既定のグラデーションのタイプ"
        ' The expected MsoPresetGradientType comes first, the slide number second.
        m_ArgmentsPattern判定 = "ByVal タイプ As MsoPresetGradientType, ByVal スライド番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(Argments As String) As Boolean
        Try
            Dim Box As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' The value comes from the slide's own Background.Fill; any COM failure while reading
            ' the fill ends in False like the other errors.
            Return (App.ActivePresentation.Slides(Integer.Parse(CStr(Box(1)))).Background.Fill.PresetGradientType = Box(0))

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As String) As String
        Try
            Dim Box As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, App.ActivePresentation.Slides(Integer.Parse(CStr(Box(1)))).Background.Fill.PresetGradientType)

        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
        Get
            Return m_Office構造.App
        End Get
    End Property

End Class
Public Class スライド_グラデーションの色タイプ
    Inherits Office基準

    Public Sub New(Office構造 As PowerPoint構造)
        MyBase.New(Office構造)
        m_Office基準ID = "スライド_グラデーションの色タイプ"
        m_ArgmentsPattern判定 = "ByVal タイプ As MsoGradientColorType, ByVal スライド番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(Argments As String) As Boolean
        Try
            Dim Box As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' GradientColorType is compared with Box(0) taken as an MsoGradientColorType value.
            Return (App.ActivePresentation.Slides(Integer.Parse(CStr(Box(1)))).Background.Fill.GradientColorType = Box(0))

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As String) As String
        Try
            Dim Box As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, App.ActivePresentation.Slides(Integer.Parse(CStr(Box(1)))).Background.Fill.GradientColorType)

        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
        Get
            Return m_Office構造.App
        End Get
    End Property

End Class
Public Class スライド_グラデーションのスタイル
    Inherits Office基準

    Public Sub New(Office構造 As PowerPoint構造)
        MyBase.New(Office構造)
        m_Office基準ID = "スライド_グラデーションのスタイル"
        ' The parameter is named タイプ here as well, but its type is MsoGradientStyle.
        m_ArgmentsPattern判定 = "ByVal タイプ As MsoGradientStyle, ByVal スライド番号 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(Argments As String) As Boolean
        Try
            Dim Box As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' As in the other gradient checks, the style is read from the slide's own background
            ' fill.
            Return (App.ActivePresentation.Slides(Integer.Parse(CStr(Box(1)))).Background.Fill.GradientStyle = Box(0))

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As String) As String
        Try
            Dim Box As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            Return Get判定検査(Argments, App.ActivePresentation.Slides(Integer.Parse(CStr(Box(1)))).Background.Fill.GradientStyle)

        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
        Get
            Return m_Office構造.App
        End Get
    End Property

End Class
Public Class スライド_数
    Inherits Office基準

    Public Sub New(Office構造 As PowerPoint構造)
        MyBase.New(Office構造)
        m_Office基準ID = "スライド_数"
        ' Only the expected count is taken; there is no slide number.
        m_ArgmentsPattern判定 = "ByVal 数 As Integer"
        m_ArgmentsPatternSetup = ""
        m_ArgmentsPatternRemove = ""
        m_備考 = ""
    End Sub

    Public Overrides Function 判定(Argments As String) As Boolean
        Try
            Dim Box As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' An empty presentation has Slides.Count 0, so an expected count of 0 passes then;
            ' with no active presentation the access throws and the result is False.
            Return (App.ActivePresentation.Slides.Count = Box(0))

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Overrides Function 判定検査(Argments As String) As String
        Try
            Dim Box As Collections.ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
            ' The count is reported as found, whatever value was expected.
            Return Get判定検査(Argments, App.ActivePresentation.Slides.Count)

        Catch ex As Exception
            Return Get判定検査(Argments, ex.Message)
        End Try
    End Function

    Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
        Get
            Return m_Office構造.App
        End Get
    End Property

End Class
End Namespace
