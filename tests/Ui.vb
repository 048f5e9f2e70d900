Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs every test on one thread that holds the program's forms.
''' </summary>
Public Module Ui
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "fenvirel-tests-" & Process.GetCurrentProcess().Id)
    Private ReadOnly Errors As New List(Of Exception)
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private Started As Boolean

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

    Public ReadOnly Property Main As FenviRel.CardMgr
        Get
            Return FenviRel.My.MyProject.Forms.CardMgr
        End Get
    End Property

    ''' <summary>Runs a test's body on the forms' thread and hands on what it threw.</summary>
    Public Sub Run(body As Action)
        Dim failure As ExceptionDispatchInfo = Nothing
        Using done As New ManualResetEventSlim
            Work.Add(Sub()
                         Try
                             If Not Started Then Start()
                             Errors.Clear()
                             body()
                             If Errors.Count > 0 Then Throw Errors(0)
                         Catch ex As Exception
                             failure = ExceptionDispatchInfo.Capture(ex)
                         Finally
                             done.Set()
                         End Try
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ' Starts the main window as the program does.
    Private Sub Start()
        Started = True
        Directory.CreateDirectory(Folder)
        AddHandler Application.ThreadException, Sub(sender, e) Errors.Add(e.Exception)
        Main.RecentfileWithPath = Path.Combine(Folder, "RecentActive.txt")
        FenviRel.LogForm.fileNameWithPath = Path.Combine(Folder, "Logfile.txt")
        Main.Show()
        Pump(Function() Main.Visible)
    End Sub

    Public Sub Pump(done As Func(Of Boolean), Optional seconds As Double = 10)
        Dim limit = Now.AddSeconds(seconds)
        Do Until done()
            If Now > limit Then Throw New TimeoutException("waited " & seconds & " s")
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

End Module
