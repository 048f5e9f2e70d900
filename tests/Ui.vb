Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs every test on one thread that holds the program's forms, beside the reader stand-in
''' (stubs/reader.py) on a port of its own. Modal dialogs are answered by the handlers that a test
''' queued with Expect; the titles of all dialogs that came up are kept in Seen.
''' </summary>
Public Module Ui
    ''' <summary>
    ''' One folder per process keeps card files, the log and the open-cards file apart from other
    ''' runs; it is kept for every test of this run.
    ''' </summary>
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "fenvirel-tests-" & Process.GetCurrentProcess().Id)
    ''' <summary>
    ''' Titles of the modal dialogs the timer found during the current Run, in the order they
    ''' appeared.
    ''' </summary>
    Public ReadOnly Seen As New List(Of String)
    Public Port As String
    ''' <summary>
    ''' Handlers queued by Expect, one taken per new dialog; Run empties it at the end so a leftover
    ''' can't answer a later test's dialog.
    ''' </summary>
    Private ReadOnly Pending As New Queue(Of Action(Of Form))
    ''' <summary>
    ''' Dialogs already answered, so one still open on the next tick is not answered twice.
    ''' </summary>
    Private ReadOnly Handled As New List(Of Form)
    ''' <summary>
    ''' Unexpected dialogs and exceptions from the message loop; Run rethrows the first after the
    ''' body.
    ''' </summary>
    Private ReadOnly Errors As New List(Of Exception)
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private Reader As Process
    Private Watcher As Windows.Forms.Timer

    ''' <summary>
    ''' Starts the single STA thread that owns the forms and runs queued jobs one at a time; as a
    ''' background thread it does not keep the test process alive.
    ''' </summary>
    Sub New()
        Dim formsThread As New Thread(Sub()
                                          For Each job In Work.GetConsumingEnumerable()
                                              job()
                                          Next
                                      End Sub)
        formsThread.IsBackground = True
        formsThread.SetApartmentState(ApartmentState.STA)
        formsThread.Start()
    End Sub

    ''' <summary>
    ''' The program's default instance of the main window, so each test sees the same form and
    ''' whatever state earlier tests left in it.
    ''' </summary>
    Public ReadOnly Property Main As FenviRel.CardMgr
        Get
            Return FenviRel.My.MyProject.Forms.CardMgr
        End Get
    End Property

    ''' <summary>Runs a test's body on the forms' thread and hands on what it threw.</summary>
    Public Sub Run(body As Action)
        ' Captured on the forms thread and rethrown on the test's thread with its original stack
        ' trace.
        Dim failure As ExceptionDispatchInfo = Nothing
        Using done As New ManualResetEventSlim
            Work.Add(Sub()
                         Try
                             ' The first Run launches the reader, and the window is shown again if
                             ' an earlier test closed it.
                             If Reader Is Nothing Then Start()
                             If Not Main.Visible Then ShowMain()
                             Seen.Clear()
                             Errors.Clear()
                             body()
                             ' A dialog with no handler or an exception in an event handler fails
                             ' the test even if its assertions passed.
                             If Errors.Count > 0 Then Throw Errors(0)
                         Catch ex As Exception
                             failure = ExceptionDispatchInfo.Capture(ex)
                         Finally
                             Pending.Clear()
                             Try
                                 ' Takes a card still on the reader off so the next test starts at
                                 ' Place Card; a failure here is reported only when the body
                                 ' itself passed.
                                 If Main.CardGroupBx.Text <> "Place Card" Then Remove()
                             Catch ex As Exception
                                 If failure Is Nothing Then failure = ExceptionDispatchInfo.Capture(ex)
                             End Try
                             done.Set()
                         End Try
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ' Starts the stand-in and the main window as the program does, and connects to the stand-in.
    Private Sub Start()
        Directory.CreateDirectory(Folder)
        ' Takes the first of /dev/ttyUSB90 to /dev/ttyUSB99 that does not exist yet; the reader
        ' script creates it, which the wait below checks, and First throws if all ten exist.
        Port = Enumerable.Range(90, 10).Select(Function(n) "/dev/ttyUSB" & n).First(Function(name) Not File.Exists(name))
        Dim script = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(Ui).Assembly.Location), "../../../../stubs/reader.py"))
        ' Standard input is redirected so Tell can send the script its commands.
        Reader = Process.Start(New ProcessStartInfo("python3", String.Format("""{0}"" --link {1} --cards ""{2}""", script, Port, Folder)) With {.UseShellExecute = False, .RedirectStandardInput = True})
        Pump(Function() File.Exists(Port))
        ' Exceptions thrown by event handlers are collected in Errors instead of ending the
        ' message loop.
        AddHandler Application.ThreadException, Sub(sender, e) Errors.Add(e.Exception)
        ' The timer ticks on the forms thread every 100 ms, also inside a dialog's own message
        ' loop, and answers modal dialogs there.
        Watcher = New Windows.Forms.Timer With {.Interval = 100}
        AddHandler Watcher.Tick, AddressOf Answer
        Watcher.Start()
        FenviRel.LogForm.fileNameWithPath = Path.Combine(Folder, "Logfile.txt")
    End Sub

    ' Shows the main window, anew after it closed, and connects to the stand-in.
    Private Sub ShowMain()
        ' Set before Show so the window uses the open-cards file in the test folder.
        Main.RecentfileWithPath = Path.Combine(Folder, "RecentActive.txt")
        Main.Show()
        ' Waits for Port to appear in the list, selects it, then waits until polling has begun so
        ' a placed card is seen.
        Pump(Function() Main.select_port_box.Items.Contains(Port))
        Main.select_port_box.SelectedItem = Port
        Pump(Function() Main.PollBtn.Text = "Polling")
    End Sub

    ''' <summary>
    ''' Polls done every 10 ms while the forms thread keeps handling its messages, since Pump runs
    ''' on that same thread; after the given seconds, 10 by default, it throws TimeoutException.
    ''' </summary>
    Public Sub Pump(done As Func(Of Boolean), Optional seconds As Double = 10)
        Dim limit = Now.AddSeconds(seconds)
        Do Until done()
            If Now > limit Then Throw New TimeoutException("waited " & seconds & " s")
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    Public Sub Expect(ParamArray handlers() As Action(Of Form))
        For Each handler In handlers
            Pending.Enqueue(handler)
        Next
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs)
        ' A dialog shown again (ShowDialog only hides it) is a new one.
        Handled.RemoveAll(Function(f) Not f.Visible)
        ' ToList takes a snapshot, as closing a dialog changes OpenForms during the loop.
        For Each dialog In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso f.Visible AndAlso Not Handled.Contains(f)).ToList()
            Handled.Add(dialog)
            Seen.Add(dialog.Text)

            If Pending.Count = 0 Then
                ' With nothing queued the dialog is recorded as an error and closed, so the test
                ' does not hang on it.
                Errors.Add(New Exception("unexpected dialog: " & dialog.Text))
                dialog.Close()
            Else
                Dim handler = Pending.Dequeue()
                ' BeginInvoke runs the handler after this tick returns, from the dialog's message
                ' loop, so a handler that opens another dialog does not hold up the timer.
                dialog.BeginInvoke(Sub() handler(dialog))
            End If
        Next
    End Sub

    Public Function Press(text As String) As Action(Of Form)
        Return Sub(dialog) Find(Of Button)(dialog, text).PerformClick()
    End Function

    Public Function Enter(text As String) As Action(Of Form)
        Return Sub(dialog)
                   ' Fills the first TextBox found depth first, then presses OK.
                   Find(Of TextBox)(dialog).Text = text
                   Press("OK")(dialog)
               End Sub
    End Function

    ''' <summary>
    ''' Searches depth first in Controls order and returns the first control of type T whose text
    ''' equals text, or Nothing; with no text any T matches.
    ''' </summary>
    Public Function Find(Of T As Control)(parent As Control, Optional text As String = Nothing) As T
        For Each child As Control In parent.Controls
            If TypeOf child Is T AndAlso (text Is Nothing OrElse child.Text = text) Then Return child
            Dim inner = Find(Of T)(child, text)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>Raises a mouse event that has no Perform method, as a click of the user does.</summary>
    Public Sub Raise(control As Control, handlerName As String)
        ' Handlers named OnMouse... get a single left click at 0,0, others get EventArgs.Empty.
        Dim args As Object = If(handlerName.StartsWith("OnMouse"), New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0), EventArgs.Empty)
        ' The On methods are protected on Control, so reflection finds them and invokes them on
        ' the given control.
        GetType(Control).GetMethod(handlerName, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {args})
    End Sub

    ' Types a line into the stand-in's terminal.
    Private Sub Tell(command As String)
        Reader.StandardInput.WriteLine(command)
        ' Flushed so the script gets the line at once.
        Reader.StandardInput.Flush()
    End Sub

    Public Sub Place(uid As String)
        Tell("place " & uid)
        ' Waits until the window has read the card and shows its UID.
        Pump(Function() Main.CardGroupBx.Text = "Card UID: " & uid)
    End Sub

    ' Has the stand-in send each answer in two pieces, ms apart, as a serial line may; 0 sends it whole.
    Public Sub Split(ms As Integer)
        Tell("split " & ms)
    End Sub

    Public Sub Remove()
        Tell("remove")
        Pump(Function() Main.CardGroupBx.Text = "Place Card")
    End Sub

    ' A card file as the stand-in keeps it: 64 blocks in hex, sectors given as their blocks 0-2.
    Public Sub WriteCard(uid As String, sectors As Dictionary(Of Integer, Byte()), Optional keyA As String = "FFFFFFFFFFFF")
        ' Block 3 of each sector is built from keyA and a fixed suffix, the rest are 32 zero hex
        ' digits. Example: data for sector 2 fills blocks 8, 9 and 10 with 16 bytes each, so each
        ' given array needs at least 48 bytes.
        Dim blocks = Enumerable.Range(0, 64).Select(Function(b) If(b Mod 4 = 3, keyA & "FF078069FFFFFFFFFFFF", New String("0"c, 32))).ToArray()
        For Each sector In sectors
            For b = 0 To 2
                ' BitConverter separates the bytes with dashes, which the file leaves out.
                blocks(sector.Key * 4 + b) = BitConverter.ToString(sector.Value, b * 16, 16).Replace("-", "")
            Next
        Next
        File.WriteAllLines(CardPath(uid), blocks)
    End Sub

    ' Chooses the targets from the list, as the user does, and sells them.
    Public Sub Sell(targets As Integer)
        Choose(targets)
        Main.LoadBtn.PerformClick()
    End Sub

    Public Sub Choose(targets As Integer)
        ' Val reads each item's leading number; with no match FindIndex gives -1, which clears the
        ' selection.
        Main.TargetsComboBox.SelectedIndex = Main.TargetsComboBox.Items.Cast(Of String)().ToList().FindIndex(Function(item) Val(item) = targets)
    End Sub

    Public Function LinesOf(file As String, uid As String) As String()
        ' A missing file counts as empty, and a line matches if the UID appears anywhere in it.
        Return If(IO.File.Exists(file), IO.File.ReadAllLines(file), {}).Where(Function(line) line.Contains(uid)).ToArray()
    End Function

    Public Function CardPath(uid As String) As String
        Return Path.Combine(Folder, uid & ".txt")
    End Function

    Public Function ReadCard(uid As String, sector As Integer) As Byte()
        Dim lines = File.ReadAllLines(CardPath(uid))
        ' Byte i comes from block sector*4 + i\16 at hex pair i Mod 16; for example i = 17 of
        ' sector 2 is the second pair of block 9.
        Return Enumerable.Range(0, 48).Select(Function(i) Convert.ToByte(lines(sector * 4 + i \ 16).Substring((i Mod 16) * 2, 2), 16)).ToArray()
    End Function

    ''' <summary>
    ''' Name padded or cut to 16 bytes at 0, a 10-character date at 16, lastGame at 30, membership
    ''' at 31 and the first 10 characters of phone at 32; the other bytes stay zero.
    ''' </summary>
    Public Function Customer(name As String, phone As String, membership As Byte, lastGame As Byte) As Byte()
        Dim data(47) As Byte
        Text.Encoding.ASCII.GetBytes(name.PadRight(16), 0, 16, data, 0)
        Text.Encoding.ASCII.GetBytes("12/01/2026", 0, 10, data, 16)
        data(30) = lastGame
        data(31) = membership
        Text.Encoding.ASCII.GetBytes(phone, 0, 10, data, 32)
        Return data
    End Function

    ''' <summary>
    ''' paid fills bytes 0-1 as an unsigned 16-bit value, low byte first on a little-endian machine,
    ''' so it must lie from 0 to 65535; options go to byte 16 and used fills bytes 32-35 as a 32-bit
    ''' integer.
    ''' </summary>
    Public Function Game(paid As Integer, used As Integer, Optional options As Byte = 0) As Byte()
        Dim data(47) As Byte
        BitConverter.GetBytes(CUShort(paid)).CopyTo(data, 0)
        data(16) = options
        BitConverter.GetBytes(used).CopyTo(data, 32)
        Return data
    End Function

    Public Function TodayText() As String
        ' The date as the program writes it on the card and in both files: month first, four-digit
        ' year.
        Return Format(Date.Today, "MM/dd/yyyy")
    End Function
End Module
