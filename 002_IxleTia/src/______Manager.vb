''' <summary>
''' Works out histogram classes (bins) and counts values into them. ヒストグラムManager receives named
''' series through データ_バインド and joins all their values to find the overall minimum and maximum. From
''' those it builds a 階級Manager, whose data count is the length of the longest series. 階級Manager
''' divides the data range by the class count from ヒストグラム階級数 to get a default bin width. It then
''' aligns the start and end to multiples of that width. GetDataTable counts each series into those
''' bins, giving one row per bin boundary and one column per series. ヒストグラムデータ holds one series and
''' its summary statistics.
''' </summary>
Public Class 階級Manager
    Public Sub 既定値にする()
        ' With no data, 階級幅 keeps its default of 0, which makes GetDataTable return Nothing. 階級幅
        ' must be set before 最小値 and 最大値, because 開始値 and 終了値 divide by the current 階級幅.
        If データ数 = 0 Then Return

        階級幅 = 階級幅既定値
        最小値 = 開始値
        最大値 = 終了値
    End Sub

    Sub New(ByVal データ数 As Integer, ByVal データ最小値 As Double, ByVal データ最大値 As Double, ByVal 階級幅小数点以下桁数 As Integer)
        m_データ数 = データ数
        m_データ最小値 = データ最小値
        m_データ最大値 = データ最大値
        m_階級幅小数点以下桁数 = 階級幅小数点以下桁数

        既定値にする()
    End Sub

    Private ReadOnly Property データ数() As Integer
        Get
            Return m_データ数
        End Get
    End Property

    Private ReadOnly Property データ最小値() As Double
        Get
            Return m_データ最小値
        End Get
    End Property

    Private ReadOnly Property データ最大値() As Double
        Get
            Return m_データ最大値
        End Get
    End Property

    Public ReadOnly Property 階級幅小数点以下桁数() As Integer
        Get
            Return m_階級幅小数点以下桁数
        End Get
    End Property

    Private ReadOnly Property スタージェス階級数() As Double
        Get
            Return ヒストグラム階級数(データ数)
        End Get
    End Property

    Public ReadOnly Property 階級幅既定値() As Double
        Get
            ' For example, data from 3 to 47, 0 decimal places and a class count of 7 give a width
            ' of (47-3)/7 = 6.29, which rounds to 6. That makes 開始値 Floor(3/6)*6 = 0, 終了値
            ' Ceiling(47/6)*6 = 48 and 階級数 9.
            Dim ret As Double = Math.Round((データ最大値 - データ最小値) / スタージェス階級数, 階級幅小数点以下桁数)
            ' Rounding gives 0 when the range is tiny or every value is equal. Using 1 keeps 開始値
            ' and 終了値 from dividing by zero.
            If ret = 0 Then Return 1
            Return ret
        End Get
    End Property

    ''' <summary>
    ''' The bin properties below are computed on each read, so changing 階級幅 later shifts 開始値, 終了値,
    ''' 階級数 and every 階級値. 最小値 and 最大値 feed only グラフの設定文字列.
    ''' </summary>
    Public Property 階級幅() As Double

    Public Property 最小値() As Double

    Public Property 最大値() As Double

    Public ReadOnly Property 開始値() As Double
        Get
            Return Math.Floor(データ最小値 / 階級幅) * 階級幅
        End Get
    End Property

    Public ReadOnly Property 終了値() As Double
        Get
            Return Math.Ceiling(データ最大値 / 階級幅) * 階級幅
        End Get
    End Property

    Public ReadOnly Property 階級数() As Integer
        Get
            ' The +1 is needed because 階級値 counts both end boundaries, so 0 to 48 with width 6
            ' gives 9. CInt rounds, which absorbs small floating-point error such as 7.9999.
            Return CInt((終了値 - 開始値) / 階級幅 + 1)
        End Get
    End Property

    ''' <summary>
    ''' This is the default property, so manager(x) gives the upper boundary of bin x; index 0 is
    ''' 開始値 itself.
    ''' </summary>
    Default Public ReadOnly Property 階級値(ByVal index As Integer) As Double
        Get
            Return 開始値 + (index * 階級幅)
        End Get
    End Property

    Public Function 階級下限値(ByVal index As Integer) As Double
        ' Bin 0 has no lower boundary; GetDataTable counts every value at or below 開始値 into it
        ' instead.
        If index = 0 Then Throw New Exception("開始値では区間下限はありません")

        Return 階級値(index - 1)
    End Function

    Public ReadOnly Property グラフの設定文字列() As String
        Get
            Return "階級幅：" & 階級幅 & " 最小値：" & 最小値 & " 最大値：" & 最大値
        End Get
    End Property

    Private m_データ数 As Integer

    Private m_データ最小値 As Double

    Private m_データ最大値 As Double

    Private m_階級幅小数点以下桁数 As Integer

End Class



Public Class ヒストグラムManager
    Sub New(ByVal _階級幅小数点以下桁数 As Integer)
        m_階級幅小数点以下桁数 = _階級幅小数点以下桁数
    End Sub

    Public ReadOnly Property グラフ階級Manager() As 階級Manager
        Get
            Return m_グラフ階級Manager
        End Get
    End Property
    Private m_グラフ階級Manager As 階級Manager

    Public ReadOnly Property 階級幅小数点以下桁数() As Integer
        Get
            Return m_階級幅小数点以下桁数
        End Get
    End Property
    Private m_階級幅小数点以下桁数 As Integer

    Public ReadOnly Property Xデータ名() As String
        Get
            Return m_Xデータ名
        End Get
    End Property
    Private m_Xデータ名 As String

    Public ReadOnly Property Yデータc() As ヒストグラムデータ()
        Get
            Return m_Yデータc
        End Get
    End Property
    Private m_Yデータc As ヒストグラムデータ()

    ''' <summary>
    ''' Returns Nothing when no series has the name; with duplicate names the first one wins.
    ''' </summary>
    Default Public ReadOnly Property データ(ByVal データ名 As String) As ヒストグラムデータ
        Get
            Return Yデータc.Where(Function(x) x.データ名 = データ名).FirstOrDefault
        End Get
    End Property

    Public Sub データ_バインド(ByVal _Xデータ名 As String, ByVal _Yデータc As ヒストグラムデータ())
        m_Xデータ名 = _Xデータ名
        m_Yデータc = _Yデータc

        ' The check skips building the manager when every series is empty, because Min and Max on
        ' the joined empty array would throw.
        If データ数 <> 0 Then
            m_グラフ階級Manager = New 階級Manager(データ数, 結合データ最小値, 結合データ最大値, m_階級幅小数点以下桁数)
        End If
    End Sub

    Private ReadOnly Property データ数() As Integer
        Get
            Return Yデータc.Select(Function(x) x.データ.Count).Max
        End Get
    End Property

    Private ReadOnly Property 結合データ() As Double()
        Get
            ' Starts as an empty array that 配列の末尾に値を追加 grows with each series in turn.
            Dim result(-1) As Double
            For Each データ As ヒストグラムデータ In Yデータc
                配列の末尾に値を追加(result, データ.データ)
            Next
            Return result
        End Get
    End Property

    Private ReadOnly Property 結合データ最小値() As Double
        Get
            Return 結合データ.Min
        End Get
    End Property

    Private ReadOnly Property 結合データ最大値() As Double
        Get
            Return 結合データ.Max
        End Get
    End Property

    Public Function GetDataTable() As DataTable
        ' Returns Nothing before any table is built when binding found no data or no series.
        If グラフ階級Manager Is Nothing OrElse グラフ階級Manager.階級幅 = 0 OrElse Yデータc Is Nothing OrElse Yデータc.Count = 0 Then Return Nothing

        Dim result As New DataTable

        result.Columns.Add(m_Xデータ名, Type.GetType("System.Double"))
        ' Making the X column the key lets Rows.Find reuse the row an earlier series already
        ' created for the same boundary.
        result.PrimaryKey = New DataColumn() {result.Columns(m_Xデータ名)}

        For Each データ As ヒストグラムデータ In m_Yデータc
            result.Columns.Add(データ.データ名, Type.GetType("System.Int32"))
        Next

        ' A progress form stays open for the whole count, is refreshed on each bin and is closed
        ' just before returning.
        Dim WaitingForm As New WaitingForm : WaitingForm.Show() : WaitingForm.Refresh()
        For index As Integer = 0 To m_Yデータc.Count - 1
            Dim データ名 As String = m_Yデータc(index).データ名
            Dim サンプルデータ() As Double = m_Yデータc(index).データ.OrderBy(Function(x) x).ToArray

            For 階級インデックス = 0 To グラフ階級Manager.階級数 - 1
                WaitingForm.msg.Text = "グラフデータを取得しています：" & データ名 & vbCrLf & (階級インデックス + 1) & "/" & グラフ階級Manager.階級数
                WaitingForm.Refresh()

                Dim x As Integer = 階級インデックス
                Dim row As DataRow = result.Rows.Find(グラフ階級Manager(x))
                If row Is Nothing Then
                    row = result.NewRow
                    row(m_Xデータ名) = グラフ階級Manager(x)
                    result.Rows.Add(row)
                End If

                ' Bin 0 counts values at or below 開始値, and every other bin counts values in
                ' (lower, upper]. With width 6, the row for X = 12 counts values above 6 and up to
                ' 12. The last bin uses 終了値 as its upper limit.
                If x = 0 Then
                    row(m_Yデータc(index).データ名) = サンプルデータ.Where(Function(y) y <= グラフ階級Manager(x)).Count
                ElseIf x = グラフ階級Manager.階級数 - 1 Then
                    row(m_Yデータc(index).データ名) = サンプルデータ.Where(Function(y) y > グラフ階級Manager.階級下限値(x) AndAlso y <= グラフ階級Manager.終了値).Count
                Else
                    row(m_Yデータc(index).データ名) = サンプルデータ.Where(Function(y) y > グラフ階級Manager.階級下限値(x) AndAlso y <= グラフ階級Manager(x)).Count
                End If
            Next
        Next
        WaitingForm.Close()

        Return result
    End Function

End Class

Public Class ヒストグラムデータ
    Public Property データ名 As String
    Public Property データ() As Double()

    ''' <summary>
    ''' Min and Max throw on an empty array, while 平均値 and 標準偏差 guard against that case.
    ''' </summary>
    Public ReadOnly Property 最小値() As Double
        Get
            Return データ.Min
        End Get
    End Property

    Public ReadOnly Property 最大値() As Double
        Get
            Return データ.Max
        End Get
    End Property

    Public ReadOnly Property 中央値() As Double
        Get
            Return CommonCode.中央値(データ)
        End Get
    End Property

    Public ReadOnly Property 平均値() As Double
        Get
            ' Returning Nothing from a Double property yields 0, so an empty series reports a mean
            ' and deviation of 0.
            If データ.Count = 0 Then Return Nothing
            Return データ.Average
        End Get
    End Property

    Public ReadOnly Property 標準偏差() As Double
        Get
            If データ.Count = 0 Then Return Nothing
            Return CommonCode.標準偏差(データ)
        End Get
    End Property

    Public ReadOnly Property 統計量文字列() As String
        Get
            ' Builds space-separated text for the five statistics named here, passing 4 to the
            ' CommonCode helper.
            Return String.Join(" ",
                CommonCode.オブジェクトのプロパティ情報文字列取得(Of ヒストグラムデータ)(Me, New String() {"最小値", "最大値", "中央値", "平均値", "標準偏差"}, 4))
        End Get
    End Property
End Class
