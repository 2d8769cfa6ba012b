' Checks whether the active presentation's saved state matches an expected tri-state value, and
' reports the actual state when asked. The constructor registers the check's ID and argument
' pattern with the Office基準 base. 判定 and 判定検査 both split the caller's argument string against that
' pattern and read the live PowerPoint instance through App.
Namespace PowerPoint基準
    Public Class 保存_保存済
        Inherits Office基準

        Public Sub New(ByVal Office構造 As PowerPoint構造)
            MyBase.New(Office構造)
            m_Office基準ID = "保存_保存済" 'For文章表記
            m_ArgmentsPattern判定 = "ByVal 判定 As MsoTriState"
            m_ArgmentsPatternSetup = "" 'クラス生成後に与えることのできるパラメータ
            m_ArgmentsPatternRemove = "" 'クラス削除時に与えることのできるパラメータ
            m_備考 = "" 'メモがあればここへ
        End Sub

        '判定関数
        '修正タイミングでString(0 to *)として配列を返してくれます
        Public Overrides Function 判定(ByVal Argments As String) As Boolean
            Try
                Dim コマンド As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)
                ' The one argument is compared with Presentation.Saved, so passing msoTrue (-1)
                ' expects no unsaved changes.
                Return App.ActivePresentation.Saved = コマンド(0)
            Catch ex As Exception
                ' Any failure, such as no active presentation or arguments that do not fit the
                ' pattern, gives False instead of an exception.
                Return False
            End Try
        End Function

        '判定検査関数
        Public Overrides Function 判定検査(ByVal Argments As String) As String
            Try
                Dim コマンド As ArrayList = CommonCode.GetArgments(Argments, m_ArgmentsPattern判定)

                ' Hands back the current Saved value so a caller can see what 判定 compared against.
                Return Get判定検査(Argments, App.ActivePresentation.Saved)
            Catch ex As Exception
                Return Get判定検査(Argments, ex.Message)
            End Try
        End Function

        ''' <summary>
        ''' Casts the base's shared Office構造 application to PowerPoint's type; every read in this
        ''' class goes through it.
        ''' </summary>
        Protected ReadOnly Property App() As Microsoft.Office.Interop.PowerPoint.Application
            Get
                Return CType(m_Office構造.App, Microsoft.Office.Interop.PowerPoint.Application)
            End Get
        End Property
    End Class
End Namespace
