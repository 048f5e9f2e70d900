Imports System.Math
Imports System.Threading
Imports System.Text
Imports System.IO.Ports
Imports System.Array




Partial Public Class CardMgr
    Inherits System.Windows.Forms.Form

    ' New comm port stuff

    ' Receiver Routine
    Private Sub Receiver(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles COMPort.DataReceived
        Dim k As Integer
        Dim n As Integer
        Dim rb As Byte
        k = 0
        n = 0
        Do
            ' Read bytes from serial
            rb = COMPort.ReadByte
            ' Parse from serial port.
            RXArray(k) = Chr(rb)
            ' Two text characters make one byte, so each byte is built when the second character
            ' (odd k) arrives; eight characters give n = 4, and an odd trailing character is
            ' dropped.
            If k Mod 2 <> 0 Then  ' only do every other time
                ' Fill the array in RAM
                NumArray(n) = HexText2Byte(Asc(RXArray(k - 1)), Asc(RXArray(k)))
                n = n + 1
            End If
            ' Each DataReceived call starts again at index 0, so a reply that comes in more than
            ' one piece is waited for here: the loop ends only when 20 ms pass with no more bytes.
            k = k + 1
            If COMPort.BytesToRead = 0 Then Thread.Sleep(20)
        Loop While (Not COMPort.BytesToRead = 0)
        ' Set the response length
        msglen = CByte(n)
        ' Set the response flag
        rx_flag = True
    End Sub

    ' Convert assii hex text into bytes
    Public Function HexText2Byte(ByVal ParamArray args() As Byte) As Byte
        ' The mask keeps the value within 0 to 31 before the letter check; values above 16 are
        ' pulled down by 7 so letter digits follow the number digits.
        args(0) = (args(0) - &H30) And 31
        If args(0) > 16 Then args(0) -= 7
        ' High nibble goes first so adding the low nibble forms the whole byte.
        args(0) = args(0) << 4
        'RXarray text is 01 not 0100
        args(1) = (args(1) - &H30) And 31
        If args(1) > 16 Then args(1) -= 7
        Return (args(0) + args(1))
    End Function

    ' Translate Error bytes
    Public Function Error2Str() As String
        Dim part1, part2 As Byte
        Dim strout As String = ""
        part1 = NumArray(1)
        part2 = NumArray(2)
        ' Translate most likely Error
        If part1 = INDATAEXCHANGE Then   'InDataExhange error  
            strout = "Card Data Exchange "
        ElseIf part1 = INLISTPASSIVETARGET Then  ' Inlistpassivtarget error
            strout = "Card Not Maifare "
        ElseIf part1 = SAMCONFIGURATION OrElse part1 = RFCONFIGURATION OrElse part1 = WRITEREGISTER Then
            strout = "Initialization "
        Else
            strout = "Unknown "
        End If
        ' Translate most likely Error
        If part2 = AUTHENTICATION Then  ' authenticate erro
            strout = strout & "Authentication"
        ElseIf part2 = TIMEOUT Then ' timeout error
            strout = strout & "Timeout"
        ElseIf part2 = NOACK Then ' no response error
            strout = strout & "No Response"
        Else
            strout = strout & ""
        End If
        Return strout
    End Function

    ' Error Handler for 532
    Private Sub PN532_ErrorHandler()
        Dim idx As String
        Dim pterrstr As String
        Dim errstr As String
        Dim errmsg As String
        Dim Title As String

        ' Title shows the first three reply bytes as dash-separated hex, e.g. "23-40-14".
        idx = (System.BitConverter.ToString(NumArray, 0, 3))
        My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Hand)
        pterrstr = "" ' Error String for Pterror
        'Does the header OK?
        If NumArray(0) = ERR_HDR Then
            'Determine error string, if a PN532 IC error
            pterrstr = Error2Str()
        Else
            'otherwise print out Communications
            pterrstr = "Communications"
        End If
        errstr = " Erorr!"
        errmsg = pterrstr & errstr & vbCrLf & "Remove card and click OK"
        Title = "Error: " + idx
        'Midflight changed my mind on logging errors.
        'simply too much log data when it occurs. So it wasn't.
        MsgBox(errmsg, MsgBoxStyle.Critical, Title)
        ' The box is shown before discarding input, so bytes that come in while it is open are
        ' thrown away too; clearing NumArray stops the error frame from passing as a later reply.
        COMPort.DiscardInBuffer()
        Array.Clear(NumArray, 0, NumArray.Length)
        Timer1.Interval = T1_SHORT_INTERVAL
    End Sub

    ' Routine to validate PN532 response
    Private Sub PN532Valid()
        ' Set Error flag
        PN532_errflag = True
        ' Check for response Header
        If NumArray(0) = OK_MSG Then
            ' Only a reply starting with &H4B clears the flag; any other first byte, including a
            ' zeroed buffer, goes to the error handler.
            PN532_errflag = False
        Else
            PN532_ErrorHandler()
        End If
    End Sub

    ' Routine to determine if RX timeout has occurred
    ' 1000mS is currently set.
    Private Sub WaitRx()
        ' Set Timeout
        Dim tspan As New DateTime
        ' Busy-waits on the calling thread for up to one second for Receiver, which runs on the
        ' serial port's thread, to set rx_flag.
        tspan = Now.AddMilliseconds(1000) ' Timeout after responsetime+1000
        ' Set timeout flag
        rsps_toflag = True
        Do
            ' Mono never raises DataReceived, so there Receiver is called here once bytes wait.
            If OnMono AndAlso Not rx_flag AndAlso COMPort.IsOpen AndAlso COMPort.BytesToRead > 0 Then Receiver(COMPort, Nothing)
            ' Clear Timeout flag when rx_flag shows us that we got something
            If rx_flag Then
                ' rsps_toflag stays True when nothing arrives; PN532_cmd then sends nothing
                ' further until it is cleared.
                rsps_toflag = False
                Exit Do
            End If
        Loop While Now <= tspan
        ' See if we timed out
        If rsps_toflag Then
            ' Stop polling
            Stop_Poll()
            MsgBox("Comuunication Timeout!" + vbCrLf + "The program will close. Check Connectivity and try again")
            ' Close comm port
            ' Use shared Sub.
            close_port()
            Me.Close()
            ' The port is closed now: no reply is checked, and the callers stop at the flag.
            PN532_errflag = True
            Exit Sub
        End If
        ' Only test for errors on 532 reponses, not not print responses
        If Not suppresserr Then PN532Valid()
    End Sub

    Private ReadOnly OnMono As Boolean = Type.GetType("Mono.Runtime") IsNot Nothing

    ' Opens the port last chosen in select_port_box, whose name My.Settings.ComPort keeps.
    Private Function LastPort() As Boolean
        If Not COMPort.IsOpen AndAlso My.Settings.ComPort <> "" Then
            Try
                COMPort.PortName = My.Settings.ComPort
                COMPort.Open()
            Catch ex As Exception
                PollBtn.Text = "Poll Error"
            End Try
        End If
        Return COMPort.IsOpen
    End Function

    Private Sub close_port()
        If COMPort.IsOpen Then COMPort.Close()
    End Sub

    Private Sub select_port_box_SelectedIndexChanged(sender As Object, e As EventArgs) Handles select_port_box.SelectedIndexChanged
        Stop_Poll()
        close_port()
        My.Settings.ComPort = select_port_box.Text
        If LastPort() Then PN532_SoftStart() Else MsgBox("Cannot open " & select_port_box.Text, MsgBoxStyle.Exclamation)
    End Sub

    Private Sub disconnect_button_Click(sender As Object, e As EventArgs) Handles disconnect_button.Click
        Stop_Poll()
        close_port()
    End Sub

    ' Routine to send a command to the Target
    Private Sub Transmit()
        ' Cleared before sending so a reply to an earlier command is not taken as this one's.
        rx_flag = False
        ' If the comm port is open, THEN send the message. 
        If COMPort.IsOpen = True Then
            Try
                ' msglen here counts hex characters, not bytes, as set by PN532_cmd.
                COMPort.Write(TXArray, 0, msglen)
            Catch ex As Exception
                ' Stop polling
                Stop_Poll()
                ' Records that the port failed so the close path can tell it apart from a normal
                ' close.
                portgone = True
                ' A comms error has occured so let's let the pc know.
                MsgBox(ex.Message + " The program will close." + vbCrLf + "Check Connectivity and try again")
                ' Close the program
                Me.Close()
            End Try
        Else
            ' COM port is closed so you choose one.
            MsgBox("COM port is closed. Please select a COM port")
        End If
    End Sub

    ' Convert single byte to RH hex text
    Public Function Byte2HexText(ByVal numbyte As Byte) As Char()
        Dim HexDig As String = "0123456789ABCDEF"
        ' Only the first two characters are filled or read; e.g. &H4B gives "4" and "B".
        Dim bytetx(2) As Char
        bytetx(0) = HexDig(numbyte >> 4)
        bytetx(1) = HexDig((numbyte) And 15)
        Return (bytetx)
    End Function

    ' PC532 command formatter
    Private Sub PN532_cmd()
        Dim idx As Byte
        Dim idx1 As Integer
        Dim tmp() As Char
        ' Clear Response buffer
        Array.Clear(NumArray, 0, NumArray.Length)
        ' Load CMD group and index into Num_Array
        NumArray(0) = cmd_group
        NumArray(1) = cmd_index
        ' Plain commands are just group and index, two bytes.
        msglen = 2
        ' Special cases, finish filling the array
        ' and record the number of bytes to be sent
        If NumArray(0) = CMD_MIFAR Then
            ' Fill in block number
            NumArray(2) = BlockAdd
            ' Fill in 00 for passive target
            NumArray(3) = 0
            msglen = 4
            ' Write to sector
            If NumArray(1) = BLK_WRIT Then
                ' First Block
                For idx = 0 To 15
                    ' Write frame is group, index, block number, 0, then 16 data bytes from
                    ' blockdata, which the caller must fill first.
                    NumArray(idx + 4) = blockdata(idx)
                Next idx
                ' 20 bytes become 40 characters; a read or authenticate frame of 4 bytes becomes
                ' 8.
                msglen = 20
            End If
        End If
        ' Format TX string
        ' First, clear TX buffer
        Array.Clear(TXArray, 0, TXArray.Length)
        ' Reset TX index
        idx1 = 0
        ' Map TX string to TX Array format first two CMD/CMD_IDX
        ' bytes are really 4 bytes when they're written to TX buffer
        For jdx = 0 To msglen - 1
            ' Convert next byte to text
            tmp = Byte2HexText(NumArray(jdx))
            ' Write the text to the TX buffer
            TXArray(idx1) = tmp(0)
            idx1 = idx1 + 1
            TXArray(idx1) = tmp(1)
            idx1 = idx1 + 1
        Next
        ' Update Length
        msglen = idx1
        ' Transmit
        If Not rsps_toflag Then
            ' After a timeout nothing is sent, but WaitRx still runs and flags the timeout again.
            Transmit()
        End If
        ' Start listening and time for response
        WaitRx()
    End Sub

    ' Routine to Echo 
    Private Sub PN532_Echo()
        ' Clear error in Echo function
        suppresserr = True
        ' Group/Index for Echo
        cmd_group = &H65
        ' suppresserr skips the &H4B header check, since the echo reply is checked against group
        ' and index below.
        cmd_index = &H6
        ' Main comms routine
        PN532_cmd()
        ' Clear Flag
        PN532_errflag = True
        ' Test received msg
        If Not rsps_toflag Then
            If NumArray(0) = cmd_group And NumArray(1) = cmd_index Then
                ' All good
                PN532_errflag = False
            Else
                MsgBox("Communications Error!")
            End If
        End If
    End Sub

    ' Power Saving mode
    Private Sub PN532_Off()
        ' Group/Index for PowerSaving
        cmd_group = CMD_OTHER
        cmd_index = PN532_PWRDN
        ' Single command
        PN532_cmd()
    End Sub

    ' Let PN532 READY: looking if it responds to test
    Private Sub PN532_Ready()
        'Out <00 00 ff 04 fc 26 00>
        'In <00 00 FF 02 FE>
        ' Look for response
        suppresserr = True
        cmd_group = CMD_OTHER
        cmd_index = PN532_PWRUP
        PN532_cmd()
        ' Test received msg
        If Not rsps_toflag Then
            ' Looking for first response
            suppresserr = False
            ' Run it again to make suppresserr = False
            cmd_group = CMD_OTHER
            ' The second command runs only if the first got a reply, and with error display on.
            cmd_index = PN532_INIAT
            PN532_cmd()
        End If
    End Sub

    Private Sub PN532_SoftStart()
        ' Soft start PN532 Init
        ' Clear timer
        rsps_toflag = False
        PollBtn.Text = "Connecting"
        ' Ready PN532 to start listening
        ' out <00 00 FF 02 FE D4 32 01 00 00 FF> 
        ' in  <00 00 ff 00  ff 00 00 00 ff 03 fd d5 33 2d d5>
        PN532_Off()
        ' Lets "Connecting" paint before Sleep blocks the UI thread.
        Application.DoEvents()
        ' Add a small delay for PN532 Ready
        Thread.Sleep(500)
        ' Stays as the button text when echo fails, since NoTagPoll is then never reached.
        PollBtn.Text = "Poll Error"
        PN532_Echo()
        If Not rsps_toflag And Not PN532_errflag Then
            PN532_Ready()
            NoTagPoll()
        End If
    End Sub

    ' Routine to write a block of data
    Private Sub WriteBlock(ByVal block As Byte)
        suppresserr = False ' Allow ERROR messages to be displayed
        ' Group &H6D covers block commands: index 0 authenticates, 1 reads, 2 writes the block in
        ' BlockAdd.
        cmd_group = CMD_MIFAR
        cmd_index = BLK_WRIT
        BlockAdd = block
        ' Execute Command
        PN532_cmd()
    End Sub


    Private Sub ReadBlock(ByVal block As Byte)
        suppresserr = False ' Allow ERROR messages to be displayed
        cmd_group = CMD_MIFAR
        cmd_index = BLK_READ
        BlockAdd = block

        PN532_cmd()
    End Sub
    ' Routine to Authenticate the block that will be written to
    Private Sub Authenticate_cmd(ByVal block As Byte)
        suppresserr = False ' Allow ERROR messages to be displayed
        cmd_group = CMD_MIFAR
        cmd_index = BLK_AUTH
        BlockAdd = block
        ' Execute Command
        PN532_cmd()
    End Sub

    ' Inlist PassiveTarget routine
    Private Sub InListPassiveTarget_cmd()
        suppresserr = False ' Allow ERROR messages to be displayed
        cmd_group = CMD_INIAT
        cmd_index = INPASSIVE
        PN532_cmd()
    End Sub

    ' InRelease Command
    Private Sub InRelease_cmd()   ' call after baddtag is detectd
        ' The release reply is not checked, so a bad tag does not raise a second error box.
        suppresserr = True  ' Suppress ERROR messages
        cmd_group = CMD_INIAT
        cmd_index = TGRELEASE
        PN532_cmd()
    End Sub

    ' Routine to write a Sector 
    Private Sub WriteSector(ByVal sectorval As Byte, ByVal maxb As Byte)
        Dim idx As Byte
        Dim jdx As Byte
        Dim kdx As Byte
        Dim ldx As Byte
        ' Four blocks per sector, so sector 1 starts at block 4; sectorval above 63 overflows
        ' Byte.
        idx = sectorval * 4
        jdx = 0
        ' Only authenticate for the first block in each sector
        Authenticate_cmd(idx)
        If Not PN532_errflag Then
            ' maxb is inclusive: maxb = 2 writes three blocks from SectorRa bytes 0 to 47, all
            ' under the one authentication.
            For kdx = 0 To maxb
                ' Write to SectorData
                ' Set JDX to start of next block in the sector
                jdx = kdx * 16
                ' Create block data
                For ldx = 0 To 15
                    blockdata(ldx) = SectorRa(jdx + ldx)
                Next ' Ldx
                ' Write each block
                WriteBlock(idx + kdx)
                If PN532_errflag Then
                    ' Setup a timer to clear error and continue
                    Timer1.Enabled = True
                    Exit Sub
                End If
            Next ' Kdx
            ' Disable Log
            If Not logflag Then WriteLogLine()
            ' Reading back refreshes the screen from what the card now holds.
            If Not noread_flag Then
                ReadSector(sectorval)
                ' Setup a timer to clear error and continue
                Timer1.Enabled = True
            End If
        Else
            ' Setup a timer to clear error and continue
            Timer1.Enabled = True
        End If
    End Sub


    ' Routine to read a Sector
    Private Sub ReadSector(ByVal sectorval As Byte)
        Dim idx As Byte
        Dim jdx As Byte
        Dim kdx As Byte
        Dim ldx As Byte
        Dim bkadd As Byte
        idx = sectorval * 4
        ' Clear Sector Array before reading
        Array.Clear(SectorRa, 0, &H30)
        ' Fill Sector data
        jdx = 0
        Authenticate_cmd(idx)
        If Not PN532_errflag Then
            ' Only the first three blocks of the sector are read; the fourth is never touched.
            For kdx = 0 To 2
                ReadBlock(idx + kdx)
                jdx = kdx * 16
                For ldx = 0 To 15
                    bkadd = jdx + ldx
                    ' Reply byte 0 is the header, so block data starts at byte 1.
                    SectorRa(bkadd) = NumArray(ldx + 1)
                    ' A failed block ends the read with no screen update.
                    If PN532_errflag Then Exit Sub
                Next ' Ldx
            Next ' Kdx
            ' Updage Screen based on which tag is down
            If sectorval = CUST_SECTOR Then
                TagCustData()
            Else
                TagGameData()
            End If
        End If
    End Sub

    Private Sub TagCustData()
        Dim phonentmp As String
        ' Customer sector layout: name 0 to 15, last date 16 to 25, last game index 30, membership
        ' 31, phone 32 to 41.
        lastgameindex = SectorRa(30)
        MemberChBx.Checked = False
        YouthChBx.Checked = False
        ' 1 marks a member, 2 a youth; any other value leaves both unchecked.
        If SectorRa(31) = &H1 Then MemberChBx.Checked = True
        If SectorRa(31) = &H2 Then YouthChBx.Checked = True


        TagNameMTB.Text = Encoding.ASCII.GetString(SectorRa, 0, 16)

        LastDate_TextBox.Text = Encoding.ASCII.GetString(SectorRa, &H10, 10)

        ' phone number
        phonentmp = Encoding.ASCII.GetString(SectorRa, &H20, 10)
        ' Null padding would otherwise go into the masked text box as characters.
        phonentmp = phonentmp.Replace(vbNullChar, " ") ' phone replace Null char " right to left 
        PhoneMTB.Text = phonentmp
    End Sub

    Private Sub ShowInTargetList()
        ' GameMode is the row index: an existing row is replaced in place. GameMode greater than
        ' the row count makes Insert throw, so rows must be filled in order.
        If ListView1.Items.Count > GameMode Then ListView1.Items.RemoveAt(GameMode)
        Dim lsv(4) As String
        lsv(0) = GameComboBox.Text
        lsv(1) = PaidTextBox.Text
        lsv(2) = ShotTextBox.Text
        lsv(3) = BalanceTextBox.Text
        ListView1.Items.Insert(GameMode, New ListViewItem(lsv))
    End Sub


End Class
