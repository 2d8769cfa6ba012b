''' <summary>
''' Chooses and builds the application structure each question needs, tears down the previous
''' question and shows the current one. App構造ビルド compares the shared kind in m_アプリケーション区分 with the
''' current question's kind to pick a build path. App構造Factory replaces the shared Office or
''' Simulation structure, and 既定のフォルダの構築 empties the default folder and refills it with the
''' question's files. App操作 then sends display and setup calls to whichever structure that kind
''' selects. All three fields are Shared, so every instance sees the same current structure.
''' </summary>
Public Class App構造
  ''' <summary>
  ''' The kind of the application built last; only App構造Factory assigns it, and it is read both by
  ''' App操作 to dispatch and by App構造ビルド区分取得 as the old side of a transition.
  ''' </summary>
  Private Shared m_アプリケーション区分 As IxleTia.アプリケーション区分
  Private Shared m_Office構造 As Office構造
  Private Shared m_Simulation構造 As Simulation構造

  Private Enum App構造ビルド区分
    _Office
    _Simulation
    Office_Office
    Office_Simulation
    Office_他Office
    Simulation_Simulation
    Simulation_Office
  End Enum

  ''' <summary>
  ''' Simulation questions are served by the Simulation structure's Simulation基準 and every other
  ''' kind by Office操作, so this is only meaningful after App構造Factory has set the matching
  ''' structure.
  ''' </summary>
  Public ReadOnly Property App操作 As IApp操作
    Get
      If m_アプリケーション区分 = アプリケーション区分.シミュレーション Then
        Return Me.Simulation構造.Simulation基準
      Else
        Return Me.Office構造.Office操作
      End If
    End Get
  End Property

  ''' <summary>
  ''' Plain shared storage that holds Nothing after App構造Factory builds a Simulation question.
  ''' </summary>
  Public Property Office構造 As Office構造
    Get
      Office構造 = m_Office構造
    End Get
    Set(value As Office構造)
      m_Office構造 = value
    End Set
  End Property

  ''' <summary>
  ''' The getter never yields Nothing: a Nothing stored through the setter is replaced by a new
  ''' instance on the next read.
  ''' </summary>
  Public Property Simulation構造 As Simulation構造
    Get
      '
      'Constructレスオブジェクトとしてインスタンスの生成を遅らせる
      '
      If m_Simulation構造 Is Nothing Then
        m_Simulation構造 = New Simulation構造
      End If
      Simulation構造 = m_Simulation構造
    End Get
    Set(value As Simulation構造)
      m_Simulation構造 = value
    End Set
  End Property

  ''' <summary>
  ''' The entry point for each question. The previous and current questions are read from
  ''' Dalrorio.問題c and a path is picked by App構造ビルド区分取得. Each path keeps a fixed order: undo the
  ''' previous question, prepare, close the old application when the structure changes, build,
  ''' download cloud images for Simulation, refresh the default folder, display, then Setup and
  ''' SetupRemove. Any exception is logged and swallowed, so a failed build can leave structures
  ''' half replaced.
  ''' </summary>
  Public Sub App構造ビルド(問題の設定区分 As 問題の設定区分)

    Try
      Dim 直前の問題 As 問題 = Dalrorio.問題c.直前の問題
      Dim 現在の問題 As 問題 = Dalrorio.問題c.現在の問題

      ' Computed before branching so every path passes the same check mode to 問題表示, except a
      ' correct-answer setup on the Office_Office path, which forces True.
      Dim 正解検査モード As Boolean = Dalrorio.学習.判定検査モード区分 = 判定検査モード区分.正解検査

      Select Case App構造ビルド区分取得(問題の設定区分)

        Case App構造ビルド区分._Office

          ' The factory must run before 前準備 and 問題表示 because App操作 dispatches on the kind it sets.
          App構造Factory()

          既定のフォルダの構築()

          App操作.前準備()

          '
          'アプリケーションの表示
          '
          App操作.問題表示(現在の問題.ファイル名,
                           現在の問題.課題ファイル名,
                           現在の問題.再起動,
                           正解検査モード)
          '
          '問題の設定と設定後検査
          '
          現在の問題.Setup()
          現在の問題.SetupRemove()
          '
          '最初の問題の設定なので最初の問題の設定検査
          '
          Dalrorio.問題c.最初の問題の設定()


        ' Images are downloaded after the factory call because the download loop reads slides from
        ' the Simulation基準 the factory has just set.
        Case App構造ビルド区分._Simulation
          App構造Factory()

          クラウドSimulationイメージをダウンロード()

          既定のフォルダの構築()

          App操作.前準備()
          '
          'アプリケーションの表示
          '
          App操作.問題表示(現在の問題.ファイル名,
                           現在の問題.課題ファイル名,
                           現在の問題.再起動,
                           正解検査モード)
          '
          '問題の設定と設定後検査
          '
          現在の問題.Setup()
          現在の問題.SetupRemove()
          '
          '最初の問題の設定なので最初の問題の設定検査
          '
          Dalrorio.問題c.最初の問題の設定()

        ' The kind is unchanged, so the running application and its structure are reused: there is
        ' no 終了 and no factory call on this path.
        Case App構造ビルド区分.Office_Office
          '
          '直前問題を設定前に戻す
          '
          直前の問題.Remove()
          直前の問題.SetupRemove()
          '
          '問題の設定の準備
          '
          App操作.問題表示準備()

          既定のフォルダの構築()

          If 問題の設定区分 = 問題の設定区分.正解の問題の設定 Then
            App操作.問題表示(現在の問題.ファイル名, 現在の問題.課題ファイル名, 現在の問題.再起動, True)
          Else
            App操作.問題表示(現在の問題.ファイル名, 現在の問題.課題ファイル名, 現在の問題.再起動, 正解検査モード)
          End If

          '
          '問題の設定と設定後検査
          '
          現在の問題.Setup()
          現在の問題.SetupRemove()
          '
          '更新した問題の設定の場合に更新した問題の設定検査
          '
          If 問題の設定区分 = 問題の設定区分.更新した問題の設定 Then
            Dalrorio.問題c.更新した問題の設定()
          End If

        ' 終了 goes through App操作 while it still points at the old Office structure; calling
        ' App構造Factory first would close the new structure instead.
        Case App構造ビルド区分.Office_Simulation
          '
          '直前問題を設定前に戻す
          '
          直前の問題.Remove()
          直前の問題.SetupRemove()
          '
          '問題の設定の準備
          '
          App操作.問題表示準備()

          App操作.終了()

          App構造Factory()

          クラウドSimulationイメージをダウンロード()

          既定のフォルダの構築()
          '
          'アプリケーションの表示
          '
          App操作.問題表示(現在の問題.ファイル名, 現在の問題.課題ファイル名, 現在の問題.再起動, 正解検査モード)
          '
          '問題の設定と設定後検査
          '
          現在の問題.Setup()
          現在の問題.SetupRemove()
          '
          '更新した問題の設定の場合に更新した問題の設定検査
          '
          If 問題の設定区分 = 問題の設定区分.更新した問題の設定 Then
            Dalrorio.問題c.更新した問題の設定()
          End If

        Case App構造ビルド区分.Office_他Office

          '
          '直前問題を設定前に戻す
          '
          直前の問題.Remove()
          直前の問題.SetupRemove()
          '
          '問題の設定の準備
          '
          App操作.問題表示準備()

          App操作.終了()

          App構造Factory()

          既定のフォルダの構築()

          App操作.問題表示(現在の問題.ファイル名, 現在の問題.課題ファイル名, 現在の問題.再起動, 正解検査モード)
          '
          '問題の設定と設定後検査
          '
          現在の問題.Setup()
          現在の問題.SetupRemove()
          '
          '更新した問題の設定の場合に更新した問題の設定検査
          '
          If 問題の設定区分 = 問題の設定区分.更新した問題の設定 Then
            Dalrorio.問題c.更新した問題の設定()
          End If

        ' Even a Simulation-to-Simulation change closes and rebuilds, so the Simulation基準 is reset
        ' from the new question's Simulation基準ID.
        Case App構造ビルド区分.Simulation_Simulation

          '
          '直前問題を設定前に戻す
          '
          直前の問題.Remove()
          直前の問題.SetupRemove()
          '
          '問題の設定の準備
          '
          App操作.問題表示準備()

          App操作.終了()

          App構造Factory()

          クラウドSimulationイメージをダウンロード()

          既定のフォルダの構築()

          App操作.問題表示(現在の問題.ファイル名, 現在の問題.課題ファイル名, 現在の問題.再起動, 正解検査モード)
          '
          '問題の設定と設定後検査
          '
          現在の問題.Setup()
          現在の問題.SetupRemove()
          '
          '更新した問題の設定の場合に更新した問題の設定検査
          '
          If 問題の設定区分 = 問題の設定区分.更新した問題の設定 Then
            Dalrorio.問題c.更新した問題の設定()
          End If

        Case App構造ビルド区分.Simulation_Office

          '
          '直前問題を設定前に戻す
          '
          直前の問題.Remove()
          直前の問題.SetupRemove()
          '
          '問題の設定の準備
          '
          App操作.問題表示準備()

          App操作.終了()

          App構造Factory()

          既定のフォルダの構築()

          App操作.問題表示(現在の問題.ファイル名, 現在の問題.課題ファイル名, 現在の問題.再起動, 正解検査モード)
          '
          '問題の設定と設定後検査
          '
          現在の問題.Setup()
          現在の問題.SetupRemove()
          '
          '問題の設定の区分が更新した問題の設定の場合に更新した問題の設定検査
          '
          If 問題の設定区分 = 問題の設定区分.更新した問題の設定 Then
            Dalrorio.問題c.更新した問題の設定()
          End If

        Case Else

      End Select

    Catch ex As Exception
      エラーを記録する(ex, "")
    End Try

  End Sub

  ''' <summary>
  ''' Runs only for cloud subjects. For each slide of the current Simulation基準's stage, it downloads
  ''' the image when the blob exists in the simulation container. Per-slide failures are ignored, so
  ''' one bad image does not stop the rest.
  ''' </summary>
  Private Sub クラウドSimulationイメージをダウンロード()
    If Dalrorio.科目.クラウド Then
      ' Calling Refresh after Show paints the waiting form before the synchronous downloads occupy
      ' the thread.
      Dim 待ち画面 As New WaitingForm("イメージをダウンロードしています")
      待ち画面.Show()

      待ち画面.Refresh()

      For Each スライド As スライド In Dalrorio.App構造.Simulation構造.Simulation基準.ステージ.スライドc

        If DalrorioCloud.BlobExists(DalrorioCloud.GetContainerName(DalrorioCloudContainerType.simulation), スライド.イメージのファイル名) Then
          Try
            DalrorioCloud.DownloadFileWebClientSync(
              DalrorioCloudContainerType.simulation,
              スライド.イメージのファイル名,
              スライド.イメージのパス)
          Catch ex As Exception
            '
            '例外が発生しても無視する
            '
          End Try
        End If
      Next


      待ち画面.Close()
    End If
  End Sub

  ''' <summary>
  ''' A first setup looks only at the new kind. Otherwise an old Simulation kind splits on the new
  ''' kind, and an old Office kind gives Office_Simulation, then Office_他Office when the kinds
  ''' differ, else Office_Office. Example: old アプリケーション区分.Excel with new アプリケーション区分.Access gives
  ''' Office_他Office, while both Access gives Office_Office.
  ''' </summary>
  Private Function App構造ビルド区分取得(問題の設定区分 As IxleTia.問題の設定区分) As App構造ビルド区分
    Dim 現在のアプリケーション区分 As アプリケーション区分 = m_アプリケーション区分
    Dim 新しいアプリケーション区分 As アプリケーション区分 = Dalrorio.問題c.現在の問題.アプリケーション区分


    If 問題の設定区分 = 問題の設定区分.最初の問題の設定 Then
      If 新しいアプリケーション区分 = アプリケーション区分.シミュレーション Then
        Return App構造ビルド区分._Simulation
      Else
        Return App構造ビルド区分._Office
      End If
    ElseIf 現在のアプリケーション区分 = アプリケーション区分.シミュレーション Then
      If 新しいアプリケーション区分 = アプリケーション区分.シミュレーション Then
        Return App構造ビルド区分.Simulation_Simulation
      Else
        Return App構造ビルド区分.Simulation_Office
      End If
    Else
      If 新しいアプリケーション区分 = アプリケーション区分.シミュレーション Then
        Return App構造ビルド区分.Office_Simulation
      ElseIf 現在のアプリケーション区分 <> 新しいアプリケーション区分 Then
        Return App構造ビルド区分.Office_他Office
      Else
        Return App構造ビルド区分.Office_Office
      End If
    End If
  End Function

  ''' <summary>
  ''' Creates a fresh structure for the current question's kind and records that kind. シミュレーション
  ''' clears the Office structure and points the Simulation structure at the question's
  ''' Simulation基準ID. An unlisted kind changes nothing, leaving the previous kind and structure in
  ''' place.
  ''' </summary>
  Private Sub App構造Factory()
    Select Case Dalrorio.問題c.現在の問題.アプリケーション区分
      Case アプリケーション区分.Word
        m_アプリケーション区分 = アプリケーション区分.Word
        m_Office構造 = New Word構造()
      Case アプリケーション区分.Excel
        m_アプリケーション区分 = アプリケーション区分.Excel
        m_Office構造 = New Excel構造()
      Case アプリケーション区分.PowerPoint
        m_アプリケーション区分 = アプリケーション区分.PowerPoint
        m_Office構造 = New PowerPoint構造()
      Case アプリケーション区分.Access
        m_アプリケーション区分 = アプリケーション区分.Access
        m_Office構造 = New Access構造()
      Case アプリケーション区分.シミュレーション
        m_アプリケーション区分 = アプリケーション区分.シミュレーション
        m_Office構造 = Nothing
        Simulation構造.SetSimulation基準(Dalrorio.問題c.現在の問題.Simulation基準ID)
      Case Else
    End Select
  End Sub

  ''' <summary>
  ''' Empties the default folder of files and subfolders, then places the question file and each
  ''' task file there. Cloud subjects download from the resource container; other subjects copy from
  ''' the Resource path.
  ''' </summary>
  Private Sub 既定のフォルダの構築()
    Dim 現在の問題 As 問題 = Dalrorio.問題c.現在の問題
    '
    '既定のフォルダの中のファイルを消す
    '
    Try
      Dim File As String

      ' The Try surrounds the whole loop, so the first file that cannot be deleted ends it and any
      ' later files stay.
      For Each File In System.IO.Directory.GetFiles(GetPath(DalrorioPath.既定のフォルダ, ""))

        If Dir(File) <> "" Then Kill(File)

      Next
    Catch ex As Exception
      '
      'ロックがかっていて消せない場合は、すでに既定のフォルダに必要なファイルが
      'セットアップされ使用できている状態と判断する
      '
    End Try


    Try
      Dim Dir As String

      ' Subfolders are removed recursively, and as with files, one failure stops the loop for the
      ' remaining subfolders.
      For Each Dir In System.IO.Directory.GetDirectories(GetPath(DalrorioPath.既定のフォルダ, ""))

        Dim DirInfo As New System.IO.DirectoryInfo(Dir)
        CommonCode.フォルダを根こそぎ削除(DirInfo)

      Next
    Catch ex As Exception
      '
      'ロックがかっていて消せない場合は、すでに既定のフォルダに必要なファイルが
      'セットアップされ使用できている状態と判断する
      '
    End Try


    '
    '資源の配置場所のパス
    '
    Dim リソースフォルダ As String = "resource"
    Dim リソースフォルダパス As String = "https://contentstorage.example/" & リソースフォルダ

    Try

      If Not 現在の問題.ファイル名 = "" Then

        If Dalrorio.科目.クラウド Then
          DalrorioCloud.DownloadFileWebClientSync(
            DalrorioCloudContainerType.resource,
            現在の問題.ファイル名,
            GetPath(DalrorioPath.既定のフォルダ, "") & "\" & 現在の問題.ファイル名)

        Else
          FileCopy(GetPath(DalrorioPath.Resource, "") & "\" & 現在の問題.ファイル名, GetPath(DalrorioPath.既定のフォルダ, "") & "\" & 現在の問題.ファイル名)
        End If
      End If

    Catch ex As Exception
      エラーを記録する(ex, "")
    End Try

    Try

      If Not 現在の問題.課題ファイル名 = "" Then
        Dim i As Integer
        ' The names are separated by commas and are not trimmed. Example: "a.txt,b.txt" gives two
        ' entries, each fetched under its own name, while "a.txt, b.txt" keeps the leading space
        ' in the second name.
        Dim TempFiles As String() = (現在の問題.課題ファイル名).Split(","c)

        For i = 0 To UBound(TempFiles)
          ' The Try sits inside the loop, so a failed copy or download is logged and the remaining
          ' task files are still tried.
          Try
            If Dalrorio.科目.クラウド Then

              DalrorioCloud.DownloadFileWebClientSync(
                DalrorioCloudContainerType.resource,
              TempFiles(i),
              GetPath(DalrorioPath.既定のフォルダ, "") & "\" & TempFiles(i))

            Else
              FileCopy(GetPath(DalrorioPath.Resource, "") & "\" & TempFiles(i), GetPath(DalrorioPath.既定のフォルダ, "") & "\" & TempFiles(i))
            End If
          Catch ex As Exception
            エラーを記録する(ex, "")
          End Try
        Next
      End If

    Catch ex As Exception

    End Try

  End Sub

End Class
