''' <summary>
''' Drives the program as a user does: modal dialogs are answered from a timer on the UI thread,
''' logs are written in the program's fixed-width layout and reports are read back.
''' </summary>
Module Driver

    Private ReadOnly answers As New List(Of Timer)

    ''' <summary>
    ''' Once a form titled <paramref name="title"/> is open (a program dialog, a file dialog or a
    ''' message box), runs <paramref name="answer"/> on it.
    ''' </summary>
    Sub WhenOpen(title As String, answer As Action(Of Form))
        Dim timer As New Timer With {.Interval = 20}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms
                    If f.Visible AndAlso f.Text = title Then
                        timer.Stop()
                        answer(f)
                        Exit For
                    End If
                Next
            End Sub
        answers.Add(timer)
        timer.Start()
    End Sub

    ''' <summary>Answers a file dialog with a path and its open or save button.</summary>
    Sub WhenFileDialog(title As String, path As String)
        WhenOpen(title,
            Sub(f)
                f.Controls.OfType(Of ComboBox).Single(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                CType(f.AcceptButton, Button).PerformClick()
            End Sub)
    End Sub

    ''' <summary>Stops the answers that no dialog took.</summary>
    Sub StopAnswers()
        For Each timer In answers
            timer.Dispose()
        Next
        answers.Clear()
    End Sub

    ''' <summary>A log line: each field padded to its width in Shift-JIS bytes.</summary>
    Function Record(callsign As String, freq As String, mode As String, yymmdd As String, hhmm As String, tz As String) As String
        Dim sjis = Text.Encoding.GetEncoding(932)
        Dim pad = Function(s As String, width As Integer) s & New String(" "c, width - sjis.GetByteCount(s))
        Return pad(callsign, 7) & pad("", 15) & pad(freq, 7) & pad(mode, 3) & pad("山田", 15) &
            yymmdd & hhmm & tz & pad("", 142)
    End Function

    Sub WriteLog(path As String, ParamArray records As String())
        IO.File.WriteAllLines(path, records, Text.Encoding.GetEncoding(932))
    End Sub

    Function ReadReport(path As String) As String
        Return IO.File.ReadAllText(path, Text.Encoding.GetEncoding(50220))
    End Function

    ''' <summary>
    ''' The cells of the row <paramref name="band"/> ("TOTAL" for the totals) in the table whose
    ''' summary is <paramref name="table"/>, joined by commas.
    ''' </summary>
    Function Row(report As String, table As String, band As String) As String
        Dim body = Regex.Match(report, "<table summary=""" & table & """>.*?</table>", RegexOptions.Singleline).Value
        Dim line = Regex.Match(body, "<tr><th abbr=""" & band & """.*?</tr>").Value
        Return String.Join(",", Regex.Split(line.Replace("</tr>", ""), "<td[^>]*>").Skip(1))
    End Function

End Module
