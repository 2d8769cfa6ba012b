' Defines Excel-related setup actions as Office設定 subclasses, each built from a shared Office構造
' whose App property exposes the Excel application. Each constructor sets the ID and
' argument-pattern strings. Setup and Remove parse the raw argument string with
' CommonCode.GetArgments against the pattern and use the first parsed value as a file or folder
' name. Exceptions are caught and discarded, so a failed copy, delete or folder creation is silent
' to the caller.
Namespace Excel設定
    ''' <summary>
    ''' The constructor adds the entries, so each new instance starts with these three strings in
    ''' this order; two of them match IDs set below.
    ''' </summary>
    Public Class Excel設定リスト
        Inherits ArrayList

        Public Sub New()
            Me.Add("画像")
            Me.Add("上書き保存")
            Me.Add("フォルダ")
        End Sub
    End Class


    Public Class フォルダ
        Inherits Office設定

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office設定ID = "フォルダ"
            m_ArgmentsPatternSetup = "ByVal フォルダ名 As String"
            m_ArgmentsPatternRemove = ""
            m_ArgmentsPatternSetupRemove = ""

        End Sub
        Public Overrides Sub Setup(ByVal Argments As String)
            Try
                Dim Args As ArrayList
                Args = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)
                ' MkDir creates a single folder under the default folder; for example, argument
                ' "報告" gives <default folder>\報告.
                MkDir(Dalrorio.GetPath(DalrorioPath.既定のフォルダ, "") & "\" & Args.Item(0))
            Catch ex As Exception
            End Try
        End Sub
        Public ReadOnly Property App As Microsoft.Office.Interop.Excel.Application
            Get
                Return Me.m_Office構造.App
            End Get
        End Property
    End Class

    Public Class 画像
        Inherits Office設定

        Public Sub New(ByVal Office構造 As Office構造)
            MyBase.New(Office構造)
            m_Office設定ID = "画像"
            m_ArgmentsPatternSetup = "ByVal 画像ファイル名 As String"
            m_ArgmentsPatternRemove = "ByVal 画像ファイル名 As String"
            m_ArgmentsPatternSetupRemove = ""
            m_備考 = "Resourceフォルダのファイルをマイピクチャにコピーする"

        End Sub
        Public Overrides Sub Setup(ByVal Argments As String)
            Try
                Dim Args As ArrayList
                Args = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)
                Dim PathFrom As String = Dalrorio.GetPath(DalrorioPath.Resource, "") & "\" & Args(0)
                ' The file name is kept unchanged, so Remove can rebuild this destination path
                ' from the same argument alone.
                Dim PathTo As String = Environment.GetFolderPath(System.Environment.SpecialFolder.MyPictures) & "\" & Args(0)
                FileCopy(PathFrom, PathTo)
            Catch ex As Exception
            End Try
        End Sub
        Public Overrides Sub Remove(ByVal Argments As String)
            Try
                Dim Args As ArrayList
                ' The Setup pattern is used here, and its text is identical to the Remove pattern.
                Args = CommonCode.GetArgments(Argments, m_ArgmentsPatternSetup)
                Dim PathTo As String = Environment.GetFolderPath(System.Environment.SpecialFolder.MyPictures) & "\" & Args(0)
                ' Kill deletes only the copy in My Pictures, and the Resource original remains.
                Kill(PathTo)
            Catch ex As Exception
            End Try
        End Sub
        Public ReadOnly Property App As Microsoft.Office.Interop.Excel.Application
            Get
                Return Me.m_Office構造.App
            End Get
        End Property
    End Class

End Namespace
