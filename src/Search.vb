' Searches a pipe-separated log file beside the executable and lists every matching line in the
' results box. A name search checks the fifth field and a UID search checks the first, each as a
' case-insensitive substring match. Both buttons clear earlier results first, warn when nothing
' matched, then return focus to the name box.
Option Explicit On
Imports System.IO
Public Class Search
    Inherits System.Windows.Forms.Form
    Public RecentfileWithPath As String = Application.StartupPath & "\RecentActive.txt"

    Private Sub Search_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        NameSearch.Focus()
    End Sub
    ' ************ FIND BY NAME
    Private Sub FindbyName()
        Dim FoundLine As String = ""
        ' Only trailing spaces are trimmed; an empty query matches every line, because InStr with
        ' an empty search string returns 1.
        Dim SearchFor As String = RTrim(LCase(NameSearch.Text))
        ' The log is reread on every search; a missing file reads as an empty one.
        Using reader As New StreamReader(If(File.Exists(RecentfileWithPath), File.OpenRead(RecentfileWithPath), Stream.Null))
            Do
                FoundLine = reader.ReadLine
                If FoundLine Is Nothing Then
                    Exit Do
                End If
                ' Each line needs at least five fields, since index 4 is the fifth.
                Dim fields() As String = Split(FoundLine, "|")
                Dim FoundName = LCase(fields(4).Replace("|", "").Trim)
                ' Matches anywhere in the field, e.g. "smi" finds "john smith" at position 6.
                If InStr(FoundName, SearchFor) > 0 Then
                    FoundTextBox.AppendText(FoundLine & vbCrLf)
                End If
            Loop
        End Using
    End Sub

    Private Sub FindCust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindCust.Click
        FoundTextBox.Clear()
        FindbyName()
        ' An empty box after the search means no line matched.
        If FoundTextBox.Text = "" Then
            MessageBox.Show("Try entering a portion of the name", "Name Not Found!")
        End If
        NameSearch.Focus()
    End Sub
    ' ********* FIND BY UID ****************
    Private Sub FindbyUID()
        Dim FoundLine As String = ""
        Dim SearchFor As String = RTrim(LCase(UIDSerach.Text))
        Using reader As New StreamReader(If(File.Exists(RecentfileWithPath), File.OpenRead(RecentfileWithPath), Stream.Null))
            Do
                FoundLine = reader.ReadLine
                If FoundLine Is Nothing Then
                    Exit Do
                End If
                Dim fields() As String = Split(FoundLine, "|")
                ' The first field holds the UID and is compared the same way as the name.
                Dim FoundUID = LCase(fields(0).Replace("|", "").Trim)
                If InStr(FoundUID, SearchFor) > 0 Then
                    FoundTextBox.AppendText(FoundLine & vbCrLf)
                End If
            Loop
        End Using
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        FoundTextBox.Clear()
        FindbyUID()
        If FoundTextBox.Text = "" Then
            MessageBox.Show("Try entering a portion of the UID", "Card Not Found!")
        End If
        ' Focus goes to the name box even after a UID search.
        NameSearch.Focus()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

End Class
