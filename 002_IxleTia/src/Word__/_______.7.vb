' Checks whether the active Word window is in reading layout, compared with a single Boolean
' argument. 判定 returns whether the two agree, and 判定検査 reports the current ReadingLayout state, or
' the error message, next to the arguments.
Imports Microsoft.Office.Interop

Namespace Word基準
    Public Class 閲覧レイアウト
        Inherits Office基準

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            Me.m_Office基準ID = "閲覧レイアウト"
            Me.m_ArgmentsPattern判定 = "ByVal 判定 As Boolean"
            Me.m_ArgmentsPatternSetup = ""
            Me.m_ArgmentsPatternRemove = ""
            Me.m_備考 = ""
        End Sub

        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                'アーギュメント取得要
                Dim ArgmentsArr As ArrayList = CommonCode.GetArgments(Argments, Me.m_ArgmentsPattern判定)

                ' Passing False checks that reading layout is off; with no active window or an
                ' unparsable argument, the exception makes the result False.
                Return (App.ActiveWindow.View.ReadingLayout = ArgmentsArr(0))

            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                'アーギュメント取得要
                Dim ArgmentsArr As ArrayList = CommonCode.GetArgments(Argments, Me.m_ArgmentsPattern判定)

                ' The argument is parsed before reading the window, so a malformed argument is
                ' reported through the exception message.
                Return Me.Get判定検査(Argments, App.ActiveWindow.View.ReadingLayout)

            Catch ex As Exception
                Return Me.Get判定検査(Argments, ex.Message)
            End Try
        End Function

        Protected ReadOnly Property App() As Word.Application
            Get
                Return m_Office構造.App
            End Get
        End Property
    End Class
End Namespace
