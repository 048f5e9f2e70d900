' Reads the tab-separated activity log beside the executable, shows only lines whose date falls
' within the two pickers' range, and appends a totals row. BtnRead_Click filters each line through
' ChckDate and sums its columns. FormName keeps the caption in step with the range, and ExportLog
' reuses that caption as the suggested file name. Export is enabled only while the text box holds
' text.
Imports System.IO

Public Class LogForm
  ''' <summary>
  ''' Each log line is expected to hold tab-separated fields: a count in field 0, an amount in 1, a
  ''' transaction total in 3 and a date in 4.
  ''' </summary>
  Public Shared fileNameWithPath As String = Application.StartupPath & "\Logfile.txt"

    Private Sub BtnRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRead.Click
        FormName()
        Dim line As String = ""
        Dim TrTotal, LogAmt As Double
        Dim LogAdded As Integer = 0

        LogAmt = 0
        TrTotal = 0
        TextBox1.Clear()
        ' A log not written yet reads as an empty one.
        Using sr As New StreamReader(If(File.Exists(fileNameWithPath), File.OpenRead(fileNameWithPath), Stream.Null))
            Do
                line = sr.ReadLine
                If line Is Nothing Then Exit Do
                Dim itm() As String = Split(line, vbTab)
                Dim LogDate As Date = itm(4)
                ' Both ends of the range are inclusive, so with a range of 1 to 3 March a line
                ' dated 3 March is counted.
                If ChckDate(LogDate) Then
                    LogAdded = LogAdded + Val(itm(0))
                    LogAmt = LogAmt + CDbl(itm(1))
                    TrTotal = TrTotal + CDbl(itm(3))
                    TextBox1.AppendText(line & vbNewLine) 'Display the file content
                End If
            Loop
            Dim NumUsed = LogAdded.ToString.PadLeft(6, " ")
            Dim Amount = FormatCurrency(LogAmt, 2).PadLeft(8, " ")
            Dim Trantotal = TrTotal.ToString.PadLeft(6, " ")
            Dim totals As String = NumUsed & vbTab & Amount & vbTab & vbTab & vbTab & Trantotal

            TextBox1.AppendText("======" & vbTab & "========" & vbTab & vbTab & vbTab & "========" & vbNewLine)
            TextBox1.AppendText(totals)

        End Using
    End Sub
    Private Function ChckDate(ByVal TransDate As Date)

        Dim Sdate, Edate As Date
        Dim ans As Boolean
        ' DateValue drops the time of day from both pickers, so the range compares whole dates.
        Sdate = DateValue(DateTimePicker1.Value)
        Edate = DateValue(DateTimePicker2.Value)

            If TransDate >= Sdate And TransDate <= Edate Then
                ans = True
            Else : Return False
            End If
            Return ans

    End Function

    Private Sub FormName()
        Text = "Activity Log " & Format(DateTimePicker1.Value, "short Date") & "-" & Format(DateTimePicker2.Value, "short Date")

    End Sub

    Private Sub ExportLog(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExport.Click
        ' Slashes from the short-date caption are removed so the suggested name can be used as a
        ' file name.
        SaveFileDialog1.FileName = Me.Text.Replace("/", "").Trim & ".txt"

        Dim result As System.Windows.Forms.DialogResult = SaveFileDialog1.ShowDialog()
        If result = Windows.Forms.DialogResult.OK Then
            ' Passing False overwrites the chosen file rather than appending to it.
            Dim writer As New StreamWriter(SaveFileDialog1.FileName, False)
            writer.Write(TextBox1.Text)
            writer.Close()
        End If
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shown is handled too, so the caption shows the default range before the first read.
    ''' </summary>
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker2.ValueChanged, DateTimePicker1.ValueChanged, MyBase.Shown
       FormName()
    End Sub

    ''' <summary>
    ''' Shown is handled too, so Export starts disabled while the box is empty.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged, MyBase.Shown
        If TextBox1.TextLength = 0 Then
            BtnExport.Enabled = False
        Else : BtnExport.Enabled = True
        End If
    End Sub
End Class
