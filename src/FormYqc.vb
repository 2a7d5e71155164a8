' Lets the user pick a text log file and an HTML result file, choose which modes and optionally
' one year to count, and then tallies the log records by year, month and band into HTML tables.
' LogFileOpen and ResultFileSelect keep the two paths in fields and enable ButtonExec only when
' both are set. Load restores those fields from My.Settings and FormClosing writes them back. Exec
' locks the window, calls getSelectedMode to fill selectModeRegex and selectMode, then runs Yqc.
' Yqc reads the log through HamlogText, fills a count array and writes the header, decade tables,
' per-year tables and footer in that order. getSelectedMode must run before Yqc, because both the
' record filter and WriteResultHeader read the fields it sets.
Imports System.IO.FileStream
Imports System.IO.StreamReader
Imports System.Text.RegularExpressions
Imports System.Text
Imports System.IO.StreamWriter


Public Class FormYqc
    ''' <summary>
    ''' Full path of the log to read. It is Nothing until a file is chosen or restored from
    ''' settings, and ButtonExec stays disabled while it is empty.
    ''' </summary>
    Private LogFileName As String

    ''' <summary>
    ''' Opens the dialog at the folder and name of the previous choice when there is one. On OK it
    ''' stores the full path, shows only the file name in the label and puts the full path in the
    ''' tooltip. On Cancel the old path is kept, and in either case the button state is recomputed.
    ''' </summary>
    Private Sub LogFileOpen()

        '前処理（オープンファイルダイアログの設定）
        OpenFileDialog1.Filter = "テキスト文書|*.txt|全てのファイル|*.*"
        OpenFileDialog1.Title = My.Application.Info.ProductName + " : ログファイルを開く"

        'オープンするファイルが存在するディレクトリが設定されている場合は、OpenFileDialog1にセット
        If LogFileName = Nothing Then
            OpenFileDialog1.FileName = "BAK0001.TXT"
        Else
            Dim logFileInfo As IO.FileInfo = New IO.FileInfo(LogFileName)
            OpenFileDialog1.InitialDirectory = logFileInfo.DirectoryName
            OpenFileDialog1.FileName = logFileInfo.Name
        End If

        If OpenFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            LogFileName = OpenFileDialog1.FileName
            LabelLogFileName.Text = New IO.FileInfo(LogFileName).Name
            ToolTip1.SetToolTip(LabelLogFileName, LogFileName)
        End If

        'ボタンの状態を更新
        If Me.LogFileName = Nothing Or Me.ResultFileName = Nothing Then
            Me.ButtonExec.Enabled = False
        Else
            Me.ButtonExec.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Full path of the HTML output. Yqc creates or overwrites this file on each run.
    ''' </summary>
    Private ResultFileName As String

    ''' <summary>
    ''' Mirrors LogFileOpen, but uses the save dialog, so the chosen file need not exist yet.
    ''' </summary>
    Private Sub ResultFileSelect()

        '前処理（セーブファイルダイアログの設定）
        Me.SaveFileDialog1.Filter = "html文書|*.html;*.htm|全てのファイル|*.*"
        'セーブファイルダイアログのタイトルを設定。
        Me.SaveFileDialog1.Title = My.Application.Info.ProductName + " : 結果ファイルを指定"

        'オープンするファイルが存在するディレクトリが設定されている場合は、SaveFileDialog1にセット
        If Me.ResultFileName = Nothing Then
            ' Without a previous result, the dialog starts with an empty name box.
            Me.SaveFileDialog1.FileName = Nothing
        Else
            Dim ResultFileInfo As IO.FileInfo = New IO.FileInfo(Me.ResultFileName)
            Me.SaveFileDialog1.InitialDirectory = ResultFileInfo.DirectoryName
            Me.SaveFileDialog1.FileName = ResultFileInfo.Name
        End If

        'セーブファイルダイアログを指定して表示。
        'ファイルを選択して、[開く]をクリックした場合はDialogResult.OK、[キャンセル]をクリックした場合はDialogResult.Cancel。
        If Me.SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Me.ResultFileName = Me.SaveFileDialog1.FileName
            Me.LabelResultFileName.Text = New IO.FileInfo(ResultFileName).Name
            Me.ToolTip1.SetToolTip(Me.LabelResultFileName, Me.ResultFileName)
        End If

        'ボタンの状態を更新
        If Me.LogFileName = Nothing Or Me.ResultFileName = Nothing Then
            Me.ButtonExec.Enabled = False
        Else
            Me.ButtonExec.Enabled = True
        End If

    End Sub

#Region "入力モード"

    ''' <summary>
    ''' Alternation pattern built by getSelectedMode and matched against each record's mode field in
    ''' Yqc.
    ''' </summary>
    Private selectModeRegex As String

    ''' <summary>
    ''' Readable list of the chosen modes, printed in the result header.
    ''' </summary>
    Private selectMode As String

    ''' <summary>
    ''' Each checked box appends "|(...)" to the pattern and "NAME, " to the label, and the leading
    ''' bar and the trailing separator are then stripped. For example, with CW and SSB checked the
    ''' pattern becomes "(CW)|(SSB)|(USB)|(LSB)" and the label "CW, SSB". The pattern is not
    ''' anchored, so a record passes if any alternative occurs anywhere in its mode field.
    ''' </summary>
    Private Function getSelectedMode() As String

        selectModeRegex = ""
        selectMode = ""

        ' The "all" box overrides every other box. The pattern ".*" matches any mode, and the
        ' header shows "ALL".
        If Me.CheckBoxModeAll.Checked Then
            '全てのモードを含める
            selectModeRegex = ".*"
            selectMode = "ALL"
            Return selectModeRegex
        End If

        If Me.CheckBoxModeCW.Checked Then
            '"CW"を含める
            selectModeRegex = selectModeRegex + "|(CW)"
            selectMode = selectMode + "CW, "
        End If

        If Me.CheckBoxModeSSB.Checked Then
            '"SSB","USB","LSB"を含める
            selectModeRegex = selectModeRegex + "|(SSB)|(USB)|(LSB)"
            selectMode = selectMode + "SSB, "
        End If

        If Me.CheckBoxModeRTTY.Checked Then
            '"RTTY","TTY","RTT"を含める
            selectModeRegex = selectModeRegex + "|(RTTY)|(TTY)|(RTT)"
            selectMode = selectMode + "RTTY, "
        End If

        If Me.CheckBoxModeFM.Checked Then
            '"FM"を含める
            selectModeRegex = selectModeRegex + "|(FM)"
            selectMode = selectMode + "FM, "
        End If

        If Me.CheckBoxModeAM.Checked Then
            '"AM"を含める
            selectModeRegex = selectModeRegex + "|(AM)"
            selectMode = selectMode + "AM, "
        End If

        ' The text box content is inserted into the pattern unescaped, so any regex syntax it
        ' contains takes effect as syntax.
        If Me.CheckBoxModeAny.Checked Then
            '"選択文字列"を含める
            selectModeRegex = selectModeRegex + "|(" + Me.TextBoxModeAny.Text + ")"
            ' No separator is appended here, so the custom text always ends the label.
            selectMode = selectMode + Me.TextBoxModeAny.Text
        End If

        ' Every alternative begins with "|", so only the first one leaves a bar at the start that
        ' must go.
        selectModeRegex = Regex.Replace(selectModeRegex, "^\|", "")
        ' This removes the ", " left by the last fixed mode when the custom box is not checked.
        selectMode = Regex.Replace(selectMode, ", $", "")

        Return selectModeRegex

    End Function
#End Region

    ''' <summary>
    ''' Making this form the Owner keeps the helper dialogs tied to this window. The method then
    ''' restores the callsign, both paths and the startup-window flag from settings, fills the
    ''' labels and sets the button state.
    ''' </summary>
    Private Sub FormYqc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        FormSetCallsign.Owner = Me
        FormAbout.Owner = Me
        FormStartUp.Owner = Me
        FormDone.Owner = Me
        FormSettingResetWarning.Owner = Me

        '設定値の復元
        FormSetCallsign.MyCallsign = My.Settings.MyCallsign
        'ログファイルのセット
        LogFileName = My.Settings.LogFileName
        '結果ファイルのセット
        ResultFileName = My.Settings.ResultFileName
        '「起動時スタートアップウィンドウを表示」の状態を復元
        Me.MenuSettingShowStartupWindow.Checked = My.Settings.MenuSettingShowStartupWindow
        '被集計期間指定モードの復元
        If Me.CheckBoxIsYearSelect.Checked = True Then
            ' The year spinner is usable only while year selection is on, the same rule as in
            ' CheckBoxIsYearSelect_CheckedChanged and at the end of Exec.
            Me.NumericUpDownYear.Enabled = True
        Else
            Me.NumericUpDownYear.Enabled = False
        End If

        ' When there is no stored path, the label shows a prompt instead of a file name.
        If Me.LogFileName = Nothing Then
            Me.LabelLogFileName.Text = "選択してください"
        Else
            Me.LabelLogFileName.Text = New IO.FileInfo(Me.LogFileName).Name
        End If

        If Me.ResultFileName = Nothing Then
            Me.LabelResultFileName.Text = "選択してください"
        Else
            Me.LabelResultFileName.Text = New IO.FileInfo(Me.ResultFileName).Name
        End If

        'ボタンの状態を更新
        If Me.LogFileName = Nothing Or Me.ResultFileName = Nothing Then
            Me.ButtonExec.Enabled = False
        Else
            Me.ButtonExec.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Runs after the window is visible, so the startup dialog and the callsign prompt appear over
    ''' it.
    ''' </summary>
    Private Sub FormYqc_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        If My.Settings.MenuSettingShowStartupWindow Then
            If FormStartUp.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                '「起動時スタートアップウィンドウを表示」をキャンセルモードで閉じた場合
                My.Settings.MenuSettingShowStartupWindow = True
                ' Closing from here still raises FormClosing, so the paths and callsign are saved
                ' even though no count was run. The flag was set back to True so the startup
                ' window appears again next time.
                Me.Close()
                Exit Sub
            End If
        End If

        ' With no stored callsign the user is prompted for one; otherwise CreateTitle is called
        ' with the existing value.
        If FormSetCallsign.MyCallsign = Nothing Then
            'データ未設定の場合は入力画面を表示
            FormSetCallsign.InputCallsign()
        Else
            FormSetCallsign.CreateTitle()
        End If

    End Sub

    ''' <summary>
    ''' Writes everything up to and including the report summary lines. The declared charset
    ''' ISO-2022-JP must match the encoding of the writer that Yqc opens, or the Japanese text will
    ''' be garbled. The callsign test reads FormSetCallsign.MyCallsign while the text uses the
    ''' parameter, and Yqc passes that same property.
    ''' </summary>
    Private Sub WriteResultHeader(ByVal myCallsign As String, ByVal writer As System.IO.StreamWriter)
        'ヘッダー
        writer.WriteLine("<!DOCTYPE html PUBLIC ""-//W3C//DTD HTML 4.01//EN""")
        writer.WriteLine("     ""http://www.w3.org/TR/html4/strict.dtd"">")
        writer.WriteLine("<html lang=""ja-JP"">")
        writer.WriteLine("<head>")
        writer.WriteLine("<meta http-equiv=""Content-Type"" content=""text/html; charset=ISO-2022-JP"">")
        writer.WriteLine("<title>")
        If Not (FormSetCallsign.MyCallsign Is Nothing) And Not (FormSetCallsign.MyCallsign = "") Then
            writer.WriteLine(My.Application.Info.ProductName + " - " + myCallsign)
        Else
            writer.WriteLine(My.Application.Info.ProductName)
        End If
        writer.WriteLine("</title>")
        writer.WriteLine("<META http-equiv=""Content-Style-Type"" content=""text/css"">")
        writer.WriteLine("<style type=""text/css"">")
        writer.WriteLine("<!--")
        writer.WriteLine("table {border: 3px double #000000; border-collapse: collapse; margin-bottom: 10px;}")
        writer.WriteLine("th {font-weight: bold; border: 1px solid black;}")
        writer.WriteLine("td {text-align: right; border: 1px solid black;}")
        writer.WriteLine(".totalband {background-color: cyan; font-weight: bold; border-left: 1px solid black;}")
        writer.WriteLine(".totaldate {background-color: greenyellow; font-weight: bold; border-top: 1px solid black;}")
        writer.WriteLine(".total {background-color: yellow; font-weight: bold; border: 1px solid black;}")
        writer.WriteLine(".date {background-color: mistyrose; font-weight: bold; border-bottom:1px solid black;}")
        writer.WriteLine(".band {background-color: lemonchiffon; font-weight: bold; text-align:right; border-right: 1px solid black;}")
        writer.WriteLine(".small {font-size: small;}")
        writer.WriteLine("-->")
        writer.WriteLine("</style>")
        writer.WriteLine("</head>")
        writer.WriteLine("<body>")
        If Not (FormSetCallsign.MyCallsign Is Nothing) And Not (FormSetCallsign.MyCallsign = "") Then
            writer.WriteLine("<h2>{0}</h2>", My.Application.Info.ProductName + " - " + myCallsign)
        Else
            writer.WriteLine("<h2>{0}</h2>", My.Application.Info.ProductName)
        End If
        ' The date uses the short date format of the current culture.
        writer.WriteLine("<p class=""small"">集計日：{0}</p>", Date.Today.ToShortDateString)
        ' selectMode must already have been set by getSelectedMode, which Exec does before calling
        ' Yqc.
        writer.WriteLine("<p>集計対象モード：{0}</p>", selectMode)
        If Me.CheckBoxIsYearSelect.Checked Then
            writer.WriteLine("<p>集計対象年：{0}年</p>", Me.NumericUpDownYear.Value)
        End If

    End Sub

    ''' <summary>
    ''' Must be the last thing written before Yqc closes the writer.
    ''' </summary>
    Private Sub WriteResultFooter(ByVal writer As System.IO.StreamWriter)

        writer.WriteLine("</body>")
        writer.WriteLine("</html>")

    End Sub

    ''' <summary>
    ''' Runs synchronously on the UI thread. Every control directly on the form is disabled, and
    ''' Refresh repaints so the disabled state shows during the long read.
    ''' </summary>
    Private Sub Exec()

        'ボタンコントロールを無効に
        Dim ctl As Control
        For Each ctl In Me.Controls
            ctl.Enabled = False
        Next ctl
        Me.Refresh()

        '集計対象モードの設定を確認
        selectModeRegex = getSelectedMode()

        ' Yqc catches its own exceptions and shows them in a message box, so the re-enabling below
        ' still runs after a failed count.
        Me.Yqc()

        '終了
        'ボタンコントロールを有効に
        For Each ctl In Me.Controls
            ' This loop also re-enables the year spinner whatever the checkbox state, so the next
            ' statement resets it.
            ctl.Enabled = True
        Next ctl
        ' The year box follows 年指定 again, as in CheckBoxIsYearSelect_CheckedChanged.
        Me.NumericUpDownYear.Enabled = Me.CheckBoxIsYearSelect.Checked

    End Sub

    ''' <summary>
    ''' Reads the log file line by line and filters each record by year and mode. Counts go into
    ''' arrayData, and the result is then written as HTML. When no record passes the filter, only
    ''' the header and footer are written.
    ''' </summary>
    Private Sub Yqc()

        Dim reader As System.IO.StreamReader
        Try
            'テキストログアイテムの設定
            Dim log As New HamlogText
            ' The array size is only an initial value, since each line's SplitLogItem result
            ' replaces it.
            Dim logItems(log.NoOfLogItem - 1) As String

            '被集計期間の取得
            Dim beginYear As Integer = 2049
            ' The range starts inverted so the first counted record sets both bounds. With no
            ' counted record, both For loops below run zero times; for example, For block = 1950
            ' To 2040 Step -10 never executes.
            Dim endYear As Integer = 1950
            Dim i As Integer
            'arrayData(block,month,band)
            Dim arrayData(100, 13, 17) As Integer
            Dim st As Date
            Dim block As Integer
            Dim writer As System.IO.StreamWriter
            Dim fs As System.IO.FileStream
            Dim fs2 As System.IO.FileStream
            Dim data As String

            'ログファイルを一行ずつ読み込み、集計する
            fs2 = New System.IO.FileStream(Me.LogFileName, _
               System.IO.FileMode.Open, _
               System.IO.FileAccess.Read, _
               System.IO.FileShare.Read)
            'テキストデータなので、Shift JISで開く
            reader = New System.IO.StreamReader(fs2, _
                    System.Text.Encoding.GetEncoding(932))

            ' Decoding is Shift JIS (code page 932), so the log must be in that encoding.
            While Not reader.EndOfStream
                data = reader.ReadLine
                logItems = log.SplitLogItem(data)

                'データ分析
                Dim iBand As Integer
                ' The decoded band is used directly as the third array subscript. A value outside
                ' 0 to 17 throws IndexOutOfRangeException, and the Catch block ends the whole run.
                iBand = log.BandDecode(logItems(LogItem.freq))
                ' Only the Year and Month of the returned date are used. The time and time zone
                ' fields are passed so the date can be adjusted before the month is taken.
                st = log.GetYearMonth(logItems(LogItem._date), logItems(LogItem.time), logItems(LogItem.tz))


                ' A record is counted when year selection is off, or when its year equals the
                ' spinner value, and also when its mode matches selectModeRegex. For example, with
                ' 2015 selected, a 2014 record is skipped whatever its mode.
                If (Not CheckBoxIsYearSelect.Checked _
                    Or (CheckBoxIsYearSelect.Checked _
                        And NumericUpDownYear.Value = st.Year)) _
                    AndAlso Regex.IsMatch(logItems(LogItem.mode), selectModeRegex) Then

                    'データ集計
                    If st.Year < beginYear Then
                        'year分析対象年月データより過去の場合、分析開始年をresultに格納
                        beginYear = st.Year
                    End If
                    ' The bounds follow only filtered records, so with year selection on both end
                    ' up as the chosen year.
                    If st.Year > endYear Then
                        'year分析対象年月データより新しい場合、分析終了年をresultに格納
                        endYear = st.Year
                    End If


                    If st.Year < 2000 Then
                        i = st.Year - 1900
                    Else
                        i = st.Year - 2000
                    End If
                    ' Counts are stored only for slots 0 to 99, although the year bounds above
                    ' were already widened.
                    If i >= 0 And i <= 99 Then
                        ' Each record adds one to six cells. For a 2003 March record on band 5
                        ' these are (3,3,5), (3,3,17), (3,13,5), (3,13,17), (100,13,5) and
                        ' (100,13,17), giving the cell, the month total, the band-year total, the
                        ' year total and both grand totals.
                        arrayData(i, st.Month, iBand) += 1
                        arrayData(i, st.Month, 17) += 1
                        arrayData(i, 13, iBand) += 1
                        arrayData(i, 13, 17) += 1
                        arrayData(100, 13, iBand) += 1
                        arrayData(100, 13, 17) += 1
                    End If

                End If
            End While

            ' The log is closed before the result file is created, so choosing the same path for
            ' both would not hit a sharing conflict.
            reader.Close()
            fs2.Close()

            '結果を文字列に変換
            'テキストで結果を保存

            fs = New System.IO.FileStream(Me.ResultFileName, _
                    System.IO.FileMode.Create, _
                    System.IO.FileAccess.Write, _
                    System.IO.FileShare.None)
            'テキストデータなので、ISO-2022-JPで書き込む
            writer = New System.IO.StreamWriter(fs, _
                    System.Text.Encoding.GetEncoding(50220))

            ' Code page 50220 is ISO-2022-JP, which matches the charset declared in the header.
            WriteResultHeader(FormSetCallsign.MyCallsign, writer)

            'year分析「年台」逆順に取り出し、目次no表示
            Dim startofBlock As Integer
            Dim endofBlock As Integer
            ' Only the first decade table, which is the newest, gets the TOTAL column holding
            ' grand totals from slot 100.
            Dim isInclusiveTotal As Boolean
            ' Decade summary tables are written only when counting all years.
            If Not Me.CheckBoxIsYearSelect.Checked Then
                isInclusiveTotal = True
                ' Int floors the quotient, which rounds each bound down to its decade. For
                ' example, endYear 2013 and beginYear 1998 give blocks 2010, 2000 and 1990, newest
                ' first.
                startofBlock = Int(endYear / 10) * 10
                endofBlock = Int(beginYear / 10) * 10
                For block = startofBlock To endofBlock Step -10
                    ' This converts the decade start to its first year slot, so 1990 reads slots
                    ' 90 to 99 and 2000 reads slots 0 to 9.
                    If block < 2000 Then
                        i = block - 1900
                    Else
                        i = block - 2000
                    End If

                    writer.WriteLine("<table summary=""{0}年台"">", block)

                    writer.Write("<tr><th abbr=""BAND"">BAND")
                    ' Only years inside the counted range get a link, because only those years get
                    ' an anchored table further down.
                    For st_year = block To block + 9
                        If st_year >= beginYear And st_year <= endYear Then
                            writer.Write("<th abbr=""{0}"" class=""date""><a href=""#{0}"">{0}</a>", st_year)
                        Else
                            writer.Write("<th abbr=""{0}"" class=""date"">{0}", st_year)
                        End If
                    Next
                    If isInclusiveTotal Then
                        writer.WriteLine("<th abbr=""TOTAL"" class=""totalband"">TOTAL</tr>")
                    Else
                        writer.WriteLine("</tr>")
                    End If

                    ' Band rows 1..16 take their labels from BandList(iBand - 1). Row 17 is the
                    ' all-band total row.
                    For iBand = 1 To 17
                        If iBand < 17 Then
                            ' BandList is zero-based, while band subscripts in arrayData start at
                            ' 1.
                            writer.Write("<tr><th abbr=""{0}"" class=""band"">{0}", log.BandList(iBand - 1))
                        Else
                            writer.Write("<tr><th abbr=""TOTAL""  class=""totaldate"">Total")
                        End If
                        ' Each column shows a year's total for that band, taken from month slot
                        ' 13.
                        For j = i To i + 9
                            If iBand < 17 Then
                                ' The format "0;;""""" prints positive numbers normally and makes
                                ' the zero section an empty literal, so zero counts show as blank
                                ' cells.
                                writer.Write("<td>{0}", arrayData(j, 13, iBand).ToString("0;;""""")) 'total
                            Else
                                writer.Write("<td class = ""totaldate"">{0}", arrayData(j, 13, iBand).ToString("0;;""""")) 'total
                            End If
                        Next
                        If isInclusiveTotal Then
                            If iBand < 17 Then
                                writer.Write("<td class=""totalband"">{0}", arrayData(100, 13, iBand).ToString("0;;""""")) 'total
                            Else
                                writer.Write("<td class=""total"">{0}", arrayData(100, 13, iBand).ToString("0;;""""")) 'total:最下行最右列
                            End If
                        End If
                        writer.WriteLine("</tr>")
                    Next

                    writer.WriteLine("</table>")

                    ' Later decades omit the TOTAL column, so the grand totals appear once.
                    isInclusiveTotal = False

                Next
            End If

            'year分析、逆順に取り出し、year、month、band処理
            For st_year = endYear To beginYear Step -1

                ' One table is written per year, newest first, for every year between the bounds.
                ' A year with no records still gets a table, with all cells blank.
                If st_year < 2000 Then
                    i = st_year - 1900
                Else
                    i = st_year - 2000
                End If

                ' This anchor is the link target for the year headings in the decade tables.
                writer.WriteLine("<h3><a name=""{0}"">{0}年</a></h3>", st_year)
                writer.WriteLine("<table summary=""{0}年"">", st_year)

                writer.Write("<tr><th abbr=""BAND"">BAND")
                writer.Write("<th abbr=""JAN"" class=""date"">JAN")
                writer.Write("<th abbr=""FEB"" class=""date"">FEB")
                writer.Write("<th abbr=""MAR"" class=""date"">MAR")
                writer.Write("<th abbr=""APR"" class=""date"">APR")
                writer.Write("<th abbr=""MAY"" class=""date"">MAY")
                writer.Write("<th abbr=""JUN"" class=""date"">JUN")
                writer.Write("<th abbr=""JUL"" class=""date"">JUL")
                writer.Write("<th abbr=""AUG"" class=""date"">AUG")
                writer.Write("<th abbr=""SEP"" class=""date"">SEP")
                writer.Write("<th abbr=""OCT"" class=""date"">OCT")
                writer.Write("<th abbr=""NOV"" class=""date"">NOV")
                writer.Write("<th abbr=""DEC"" class=""date"">DEC")
                writer.Write("<th abbr=""TOTAL"" class=""totalband"">TOTAL</tr>")

                ' Rows 1 to 16 are bands and row 17 holds totals over all bands.
                For iBand = 1 To 17 'b
                    If iBand < 17 Then
                        writer.Write("<tr><th abbr=""{0}"" class=""band"">{0}", log.BandList(iBand - 1))
                    Else
                        writer.Write("<tr><th abbr=""TOTAL"" class=""totaldate"">TOTAL")
                    End If
                    ' Columns 1 to 12 are months and column 13 is the year total, read from the
                    ' same subscript in arrayData.
                    For j = 1 To 13
                        If j < 13 Then
                            If iBand < 17 Then
                                writer.Write("<td>{0}", arrayData(i, j, iBand).ToString("0;;""""")) 'year別、month別-day以外
                            Else
                                writer.Write("<td class=""totaldate"">{0}", arrayData(i, j, iBand).ToString("0;;""""")) 'year別、month別、day total
                            End If
                        Else
                            If iBand < 17 Then
                                writer.Write("<td class=""totalband"">{0}", arrayData(i, j, iBand).ToString("0;;""""")) 'year別-month計、dayごとtotal
                            Else
                                writer.Write("<td class=""total"">{0}", arrayData(i, j, iBand).ToString("0;;""""")) 'year別-month計、day total:最下行最右列
                            End If
                        End If
                    Next
                    writer.WriteLine("</tr>")
                Next


                writer.WriteLine("</table>")
            Next

            ' The footer is written only after every table is complete.
            WriteResultFooter(writer)

            ' The writer is closed first so its buffered text is flushed to the stream before the
            ' stream is closed.
            writer.Close()
            fs.Close()
            Me.Cursor = Cursors.Default

            'complete dialog
            FormDone.ResultFileName = Me.ResultFileName
            ' The path is handed to FormDone before it is shown, so the dialog can refer to the
            ' new file.
            FormDone.ShowDialog()

        Catch ex As Exception
            ' The full exception text, including the stack trace, is shown to the user. The run
            ' stops wherever the exception occurred.
            MessageBox.Show(ex.ToString(), "エラーが発生しました", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' A bad record throws inside the read loop, so the log file is also closed here.
            If Not reader Is Nothing Then reader.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Copies the current paths and callsign into My.Settings so that FormYqc_Load restores them
    ''' next time.
    ''' </summary>
    Private Sub FormYqc_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'ログファイルの保存
        My.Settings.LogFileName = LogFileName
        '結果ファイルの保存
        My.Settings.ResultFileName = ResultFileName
        'コールサイン
        My.Settings.MyCallsign = FormSetCallsign.MyCallsign

    End Sub

#Region "メニュー - ファイル"

    ''' <summary>
    ''' The menu item and ButtonLogFileOpen share LogFileOpen, so both paths keep the label, tooltip
    ''' and button state in step.
    ''' </summary>
    Private Sub MenuFileLogFileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFileLogFileOpen.Click
        LogFileOpen()
    End Sub

    ''' <summary>
    ''' This shares ResultFileSelect with ButtonResultFileSelect.
    ''' </summary>
    Private Sub MenuFileResultFileSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFileResultFileSelect.Click
        ResultFileSelect()
    End Sub

    Private Sub MenuFileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFileExit.Click
        'フォームを閉じる
        Me.Close()
    End Sub

#End Region

#Region "メニュー - 設定"

    ''' <summary>
    ''' This opens the same callsign input that FormYqc_Shown uses when no callsign is stored.
    ''' </summary>
    Private Sub MenuSettingCallsign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSettingCallsign.Click
        FormSetCallsign.InputCallsign()
    End Sub

    ''' <summary>
    ''' Copies the menu item's check state into the setting at once, rather than waiting until the
    ''' form closes.
    ''' </summary>
    Private Sub MenuSettingShowStartupWindow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSettingShowStartupWindow.Click
        My.Settings.MenuSettingShowStartupWindow = Me.MenuSettingShowStartupWindow.Checked
    End Sub

    ''' <summary>
    ''' Runs only after the warning dialog returns OK. The settings are reset to their defaults, and
    ''' every field, label and the title are then reloaded from those defaults so the window matches
    ''' what will be saved.
    ''' </summary>
    Private Sub MenuSettingReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSettingReset.Click

        If FormSettingResetWarning.ShowDialog() = Windows.Forms.DialogResult.OK Then

            '設定を初期化する
            My.Settings.Reset()

            LogFileName = My.Settings.LogFileName
            Me.LabelLogFileName.Text = "設定してください"
            ResultFileName = My.Settings.ResultFileName
            Me.LabelResultFileName.Text = "設定してください"
            Me.MenuSettingShowStartupWindow.Checked = My.Settings.MenuSettingShowStartupWindow
            ' The callsign is reloaded and CreateTitle is called again, the same step
            ' FormYqc_Shown takes when a callsign exists.
            FormSetCallsign.MyCallsign = My.Settings.MyCallsign
            FormSetCallsign.CreateTitle()

            'ボタンの状態を更新
            If Me.LogFileName = Nothing Or Me.ResultFileName = Nothing Then
                Me.ButtonExec.Enabled = False
            Else
                Me.ButtonExec.Enabled = True
            End If
        End If
    End Sub

#End Region

#Region "メニュー - ヘルプ"

    Private Sub MenuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuHelpAbout.Click
        FormAbout.ShowDialog()
    End Sub

#End Region

#Region "ボタン - ログファイル/結果ファイル"

    Private Sub ButtonLogFileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLogFileOpen.Click
        LogFileOpen()
    End Sub

    Private Sub ButtonResultFileSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonResultFileSelect.Click
        ResultFileSelect()
    End Sub

#End Region

#Region "ボタン - 集計対象モード"

    ''' <summary>
    ''' The individual mode boxes are disabled while "all" is checked, matching getSelectedMode,
    ''' which ignores them in that case.
    ''' </summary>
    Private Sub CheckBoxModeAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxModeAll.CheckedChanged
        PanelMode.Enabled = Not CheckBoxModeAll.Checked
    End Sub

#End Region

#Region "ボタン - 集計開始"

    Private Sub ButtonExec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExec.Click
        Exec()
    End Sub

#End Region

    ''' <summary>
    ''' Keeps the year spinner usable only while year selection is on. Exec applies the same rule
    ''' after re-enabling all the controls.
    ''' </summary>
    Private Sub CheckBoxIsYearSelect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxIsYearSelect.CheckedChanged
        If Me.CheckBoxIsYearSelect.Checked = True Then
            Me.NumericUpDownYear.Enabled = True
        Else
            Me.NumericUpDownYear.Enabled = False
        End If
    End Sub

End Class
