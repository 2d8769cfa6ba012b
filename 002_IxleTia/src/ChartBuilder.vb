''' <summary>
''' Configures a Windows Forms radar chart bound to a DataTable: it sets the data source and a
''' title, rebuilds every series from the table's columns, and fixes the axis scale. Column 0
''' supplies the category labels for every series, and each later column becomes one radar series
''' outlined in a color chosen by its position. The chart must already hold at least one ChartArea,
''' because ChartAreas(0) is used without being created.
''' </summary>
Public Class ChartBuilder

    ''' <summary>
    ''' RadarのChartを設定する
    ''' </summary>
    ''' <param name="chart">設定を行うChart</param>
    ''' <param name="dt">DataTable</param>
    ''' <param name="title">タイトル</param>
    Public Shared Sub SetRadarChart(ByRef chart As System.Windows.Forms.DataVisualization.Charting.Chart, dt As DataTable, title As String)

        'データソースの設定
        chart.DataSource = dt

        'カラー設定
        Dim colors(5) As Color
        ' Outline colors are picked by column position minus one, so the table can hold at most
        ' six value columns after the label column.
        colors(0) = Color.DeepSkyBlue
        colors(1) = Color.DeepPink
        colors(2) = Color.ForestGreen
        colors(3) = Color.HotPink
        colors(4) = Color.BlueViolet
        colors(5) = Color.Lime

        With chart
            '任意タイトルの追加
            .Titles.Add("")
            ' Titles.Add appends, so Titles(0) is the title just added only when the chart had no
            ' titles before.
            With .Titles(0)
                .Alignment = ContentAlignment.TopCenter
                .ForeColor = Color.Black

                ' Under the default culture a fixed Japanese font is used; other cultures keep the
                ' current font face and change only size and style.
                If 現在のカルチャ区分 = カルチャ区分.既定値 Then
                    .Font = New Font("ＭＳ Ｐ明朝", 12, FontStyle.Bold Or FontStyle.Underline)
                Else 'その他のカルチャ
                    .Font = New Font(.Font.Name, 12, FontStyle.Bold Or FontStyle.Underline)
                End If

                'タイトルテキストの設定
                .Text = title
            End With

            'Seriesを全クリア
            .Series.Clear()

            '背景色の設定
            .BackColor = Color.White
            .ChartAreas(0).BackColor = Color.MistyRose

            '項目の設定
            Dim columnNum As Integer = dt.Columns.Count - 1
            ' The loop starts at 1 because column 0 holds the labels; for columns Item, A, B,
            ' columnNum is 2, so series A gets DeepSkyBlue and B gets DeepPink, while a one-column
            ' table adds no series.
            For i As Integer = 1 To columnNum
                Dim columnName As String = dt.Columns(i).ColumnName.ToString

                'Seriesの追加
                .Series.Add(columnName)
                .Series(columnName).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Radar
                ' A transparent fill with a 5-pixel border draws each series as an outline only,
                ' so overlapping polygons stay visible.
                .Series(columnName).Color = Color.Transparent
                .Series(columnName).BorderColor = colors(i - 1)
                .Series(columnName).BorderWidth = 5

                '系列 メンバー
                .Series(columnName).XValueMember = dt.Columns(0).ColumnName.ToString
                ' Every series takes its categories from column 0 and its values from its own
                ' column, so the table's rows become the radar spokes.
                .Series(columnName).YValueMembers = columnName
            Next

            'X軸,Y軸の設定
            With chart.ChartAreas(0)
                With .AxisX
                    'ラベルオートフィット
                    .LabelAutoFitMaxFontSize = 12
                End With

                ' The Y scale is fixed to 0–100 with labelled major lines every 20 and dashed
                ' minor lines every 10.
                With .AxisY

                    '最大値
                    .Maximum = 100

                    '最小値
                    .Minimum = 0

                    '軸インターバル
                    .Interval = 20

                    'フォント
                    .LabelStyle.Font = New Font("ＭＳ Ｐゴシック", 12, FontStyle.Bold)

                    '色設定
                    .LabelStyle.ForeColor = Color.Red

                    '太さ
                    .MajorGrid.LineWidth = 2

                    .LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid

                    'マイナーグリッド
                    .MinorGrid.Enabled = True
                    .MinorGrid.Interval = 10
                    '点線
                    .MinorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash

                End With
            End With

        End With


    End Sub

End Class
