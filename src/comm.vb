''' <summary>
''' Talks to the instrument through frmMain's transfer routines. Each command is a code byte
''' followed by position and value fields written as ASCII hex digits, and each reply is decoded
''' into the shared BYTEData, WORDData and STRINGData tables. The single-value senders, GetFirmData
''' and the RPC calls build a frame and hand it to SendRecLoop, which sends it, pauses for waitnum
''' plus commwait milliseconds, reads into the shared FullBuffer and passes an accepted reply to
''' ProcessStream. GetAllData and SendAllData walk every position behind a progress window that
''' startLoading opens and stopLoading closes, and they stop early when endLoad is set. Num2bytes
''' and Bytes2num convert between integers and hex-text fields, and ByteToHex renders a frame as a
''' readable line while frmComm is visible.
''' </summary>
Public Class comm

    ''' <summary>
    ''' Sends one frame and reads the reply into the shared FullBuffer, so each call overwrites the
    ''' previous reply. It returns True only when the send and the read succeed, the code byte is in
    ''' range and, for frames other than RPC frames, ProcessStream accepts the reply. With waitnum
    ''' at its resting value of 1, the progress window appears only when commwait is above 1899.
    ''' </summary>
    Friend Shared Function SendRecLoop(ByRef Stream() As Byte, Optional ByVal bytesToRead As Int32 = 64) As Boolean
        Dim ReadOK As Boolean = False

        'Send Stream()
        
        If frmMain.SendDataViaInterruptTransfer(Stream) Then
            ' The pause before reading is the per-call waitnum plus commwait. Long pauses show a
            ' filling bar instead of waiting silently.
            If (waitnum + commwait > 1900) Then
                ProgressBar(waitnum + commwait, "Processing...")
            Else
                wait(waitnum + commwait)
            End If
            ReadOK = frmMain.ReadDataViaBulkTransfer(FullBuffer, bytesToRead)
            ' Accepts only a successful read whose first byte is from &HD7 (215) to &HF2 (242), the
            ' range of reply codes handled in ProcessStream. Replies to RPC calls (&HD8) are not
            ' parsed, so such a read counts as success.
            If Not ReadOK Or FullBuffer(0) < 215 Or FullBuffer(0) > 242 Then
                ReadOK = False
            Else
                If Stream(0) <> &HD8 Then
                    ReadOK = ProcessStream(FullBuffer)
                End If
            End If
        Else
            ' A failed send skips the read entirely, and the function returns False.
            MsgBox("the Model 3800 is not responding")
        End If
        Return ReadOK
    End Function

    ''' <summary>
    ''' The frame is six bytes: &amp;HD5, the position as two hex characters at 1-2, the value as
    ''' two at 3-4, and a 0 terminator. Position 10 and value 255 give D5 '0' 'A' 'F' 'F' 0. Nothing
    ''' is sent while disconnected or while NoComms is set, and the caller is not told the result.
    ''' </summary>
    Friend Shared Sub Sendbyte(ByVal pos As Integer, ByVal val As Integer)
        Dim Stream(5) As Byte
        If Connected And Not NoComms Then
            Stream(0) = &HD5
            Num2bytes(Stream, pos, 1)
            Num2bytes(Stream, val, 3)
            Stream(5) = 0
            comm.SendRecLoop(Stream, 6)
        End If
    End Sub

    ''' <summary>
    ''' The frame is eight bytes: &amp;HD6, the position in two hex characters, the value in four at
    ''' 3-6, then 0. A value of 32768 is written as '8','0','0','0'. It has the same guard as
    ''' Sendbyte, and the result is likewise not reported.
    ''' </summary>
    Friend Shared Sub SendWord(ByVal pos As Integer, ByVal val As Integer)
        If Connected And Not NoComms Then
            Dim Stream(7) As Byte
            Stream(0) = &HD6
            Num2bytes(Stream, pos, 1)
            Num2bytes(Stream, val, 3, 4)
            Stream(7) = 0
            comm.SendRecLoop(Stream, 8)
        End If
    End Sub

    ''' <summary>
    ''' The frame is &amp;HD7, two hex position characters, the ASCII text, then two 0 bytes, and
    ''' the expected reply length equals the frame length. "1.5" at position 100 gives UBound 2, the
    ''' eight-byte frame D7 '6' '4' '1' '.' '5' 0 0, and an 8-byte read. An empty string gives
    ''' UBound -1 and a five-byte frame with no text.
    ''' </summary>
    Friend Shared Sub SendString(ByVal pos As Integer, ByVal mystr As String)
        Dim Stream() As Byte
        Dim lastIndex As Integer
        Dim Temp() As Byte
        If Connected And Not NoComms Then
            Stream = System.Text.Encoding.ASCII.GetBytes(mystr)
            lastIndex = UBound(Stream)
            ReDim Temp(lastIndex + 5)
            Temp(0) = &HD7
            Num2bytes(Temp, pos, 1)
            Array.Copy(Stream, 0, Temp, 3, lastIndex + 1)
            Temp(lastIndex + 4) = 0
            Temp(lastIndex + 5) = 0
            comm.SendRecLoop(Temp, lastIndex + 6)
        End If
    End Sub

    ''' <summary>
    ''' Sends a four-byte &amp;HD8 RPC frame, clears endLoad, then pulls every value from the
    ''' instrument through GetAllData. Unlike the single-value senders, it checks only Connected and
    ''' not NoComms. The RPC senders differ only in bytes 1 and 2 of the frame.
    ''' </summary>
    Friend Shared Sub LoadRPC()
        Dim Stream(3) As Byte
        If Connected Then
            Stream(0) = &HD8
            Stream(1) = &H30
            Stream(2) = &H30
            Stream(3) = 0
            SendRecLoop(Stream, 4)
            endLoad = False

            GetAllData()
        End If
    End Sub

    ''' <summary>
    ''' waitnum is raised to 3000 ms for this call only, then set back to 1 rather than to whatever
    ''' it held before.
    ''' </summary>
    Friend Shared Sub SaveRPC()
        Dim Stream(3) As Byte
        If Connected Then
            Stream(0) = &HD8
            Stream(1) = &H30
            Stream(2) = &H31
            Stream(3) = 0
            waitnum = 3000
            SendRecLoop(Stream, 4)
            waitnum = 1
        End If
    End Sub

    ''' <summary>
    ''' Sends the RPC frame directly instead of through SendRecLoop, so there is no fixed pause and
    ''' the reply never reaches ProcessStream. The main window stays hidden from the prompt until
    ''' the read loop ends. Returns True only after a successful read, and False when not connected
    ''' or when the send fails.
    ''' </summary>
    Friend Shared Function DACcalRPC() As Boolean
        Dim Stream(3) As Byte
        Dim ReadOK As Boolean = False

        If Connected Then
            Stream(0) = &HD8
            Stream(1) = &H30
            Stream(2) = &H34

            Stream(3) = 0
            ' Allows each bulk read up to 600000 ms while the instrument calibrates. The loop ends
            ' when a read succeeds or a failed read has given up the device. The 3000 ms timeout
            ' is restored afterwards.
            myPipeTimeout = 600000
            frmMain.myUSB.SetTimeout(myPipeTimeout)
            MsgBox("Press OK to start calibrartion. Another window will open when calibration is done.")
            frmMain.Visible = False
            If frmMain.SendDataViaInterruptTransfer(Stream) Then
                ' Each failed read can wait up to the long timeout before the next attempt.
                Do
                    ReadOK = frmMain.ReadDataViaBulkTransfer(FullBuffer, 64)
                Loop Until ReadOK = True Or Not myDeviceDetected
                MsgBox(If(ReadOK, "Calibration Done.", "Calibration Unsuccessful"))
            Else
                MsgBox("Calibration Unsuccessful")
                ReadOK = False
            End If
            frmMain.Visible = True
            myPipeTimeout = 3000
            frmMain.myUSB.SetTimeout(myPipeTimeout)
        Else
            ReadOK = False
        End If
        Return ReadOK
    End Function

    ''' <summary>
    ''' Like SaveRPC but with a 5000 ms pause, which alone exceeds SendRecLoop's 1900 ms
    ''' progress-bar threshold. waitnum is reset to 1 afterwards.
    ''' </summary>
    Friend Shared Sub ADCcal0RPC()
        Dim Stream(3) As Byte
        If Connected Then
            Stream(0) = &HD8
            Stream(1) = &H30
            Stream(2) = &H35
            Stream(3) = 0
            waitnum = 5000
            SendRecLoop(Stream, 4)
            waitnum = 1
        End If
    End Sub

    ''' <summary>
    ''' Identical to ADCcal0RPC except for byte 2 of the frame.
    ''' </summary>
    Friend Shared Sub ADCcal10RPC()
        Dim Stream(3) As Byte
        If Connected Then
            Stream(0) = &HD8
            Stream(1) = &H30
            Stream(2) = &H36
            Stream(3) = 0
            waitnum = 5000
            SendRecLoop(Stream, 4)
            waitnum = 1
        End If
    End Sub

    ''' <summary>
    ''' Disables the main form, shows the progress window for time milliseconds, then closes it and
    ''' re-enables the form. The window is centred horizontally over the main form and set slightly
    ''' above centre by dividing the height by 2.2. A main form at X 100 with width 800 and a
    ''' 300-wide bar puts the bar at X 350.
    ''' </summary>
    Friend Shared Sub ProgressBar(ByVal time As Integer, ByVal label As String)
        frmMain.Enabled = False
        Dim X As Integer
        Dim Y As Integer
        X = frmMain.Location.X + frmMain.Width / 2 - frmProgressBar.Width / 2
        Y = frmMain.Location.Y + frmMain.Height / 2.2 - frmProgressBar.Height / 2
        frmProgressBar.StartPosition = FormStartPosition.Manual
        frmProgressBar.Location = New Point(X, Y)
        frmProgressBar.Text = label
        frmProgressBar.Show()
        frmProgressBar.TopMost = True
        frmProgressBar.TopLevel = True
        frmProgressBar.Focus()
        frmProgressBar.BringToFront()
        frmProgressBar.pbLoad.Value = 0
        ' waitbar fills pbLoad and keeps processing window messages until the time is up.
        waitbar(time)
        frmProgressBar.Close()
        frmMain.Enabled = True
    End Sub

    ''' <summary>
    ''' Requests one value. Datatype 0 is a byte (&amp;HD0, 6-byte reply: code, two position, two
    ''' value, terminator), 1 is a word (&amp;HD1, 8 bytes), and 2 is a string (&amp;HD2, 24 bytes,
    ''' room for the 19 text bytes ProcessStream copies from index 3). Any other datatype leaves
    ''' code byte 0 and reply length 0. True means ProcessStream also stored the reply.
    ''' </summary>
    Friend Shared Function GetFirmData(ByVal datatype As Integer, ByVal pos As Integer) As Boolean


        Dim Stream(3) As Byte
        Dim Acceptlen As Integer
        Dim ReadOK As Boolean = False

        Try

            Select Case datatype
                Case 0
                    Stream(0) = &HD0
                    Acceptlen = 6
                Case 1
                    Stream(0) = &HD1
                    Acceptlen = 8
                Case 2
                    Stream(0) = &HD2
                    Acceptlen = 24
            End Select
            ' The position goes in as two hex characters at indexes 1-2, with the terminator at 3.
            Num2bytes(Stream, pos, 1)
            Stream(3) = 0
            ReadOK = SendRecLoop(Stream, Acceptlen)
            GetFirmData = ReadOK
        Catch ex As Exception
            MsgBox(ex.ToString)
            GetFirmData = False
        End Try

    End Function

    ''' <summary>
    ''' Opens the Loading window and disables the main form. Once this has run, every exit from
    ''' GetAllData and SendAllData goes through stopLoading, which undoes it. The panel and units
    ''' forms are closed here and reloaded by stopLoading.
    ''' </summary>
    Friend Shared Sub startLoading()
        Dim X As Integer
        Dim Y As Integer
        X = frmMain.Location.X + frmMain.Width / 2 - frmProgressBar.Width / 2
        Y = frmMain.Location.Y + frmMain.Height / 2.2 - frmProgressBar.Height / 2

        If frmPanel.Visible = True Then frmPanel.Close()
        If frmUnitsRes.Visible = True Then frmUnitsRes.Close()

        frmMain.Enabled = False
        frmProgressBar.StartPosition = FormStartPosition.Manual
        frmProgressBar.Location = New Point(X, Y)
        frmProgressBar.Text = "Loading..."
        frmProgressBar.Show()
        frmProgressBar.TopMost = True
        frmProgressBar.TopLevel = True
        frmProgressBar.Focus()
        ' frmComm, when open, is raised above the main form, but the progress window is raised
        ' last so it stays on top.
        If frmComm.Visible = True Then frmComm.BringToFront()
        frmProgressBar.BringToFront()
        frmProgressBar.pbLoad.Value = 0
    End Sub


    ''' <summary>
    ''' Closes the progress window, reloads the units and panel forms from the current tables, and
    ''' re-enables the main form. Button state follows frmMain.Enable, which ProcessStream shows
    ''' when the SendPWMData byte reads 0.
    ''' </summary>
    Friend Shared Sub stopLoading()
        frmProgressBar.Close()

        frmUnitsRes.LoadForm()
        frmPanel.LoadForm()
        frmMain.Enabled = True
        frmUnitsRes.Visible = True
        frmMain.InstrumentControlsToolStripMenuItem.Checked = True
        frmMain.UnitsAndResolutionToolStripMenuItem.Checked = True

        If frmMain.Enable.Visible = True Then
            frmMain.DisableButtons()
        Else
            frmMain.EnableButtons()
        End If

        Dim LogicOnOff As Boolean = frmMain.InstrumentControlsToolStripMenuItem.Checked
        frmPanel.Visible = LogicOnOff
        frmPanel.Location = New Point(0, 0)
    End Sub

    ''' <summary>
    ''' Reads the whole instrument state in a fixed order: the SendPWMData byte, bytes 0-95, bytes
    ''' 100-179, words 0-39 and strings 100-179, each stored by ProcessStream. SendPWMData is
    ''' written as 0 after it is read, and each of bytes 0-7 is written as 0 right after its read.
    ''' After a complete pass, bytes 0-7 that read 1 are set back to 1 and SendPWMData is restored.
    ''' An early exit skips that restore, so the instrument keeps the zeros.
    ''' </summary>
    Friend Shared Sub GetAllData()
        Dim ReadOK As Boolean

        Try
            startLoading()
            ReadOK = GetFirmData(0, CommandList.SendPWMData)
            Sendbyte(CommandList.SendPWMData, 0)
            For i As Integer = 0 To 95
                If i < 8 Then
                    ReadOK = GetFirmData(0, i)
                    Sendbyte(i, 0)
                Else
                    ReadOK = GetFirmData(0, i)
                End If
                ' pbLoad follows a running count divided by 3.19, so the four loops climb from 0
                ' to about 96. Position 95 gives 29.8, byte 179 gives 54.9, word 39 gives 71.5 and
                ' string 179 gives 96.2.
                frmProgressBar.pbLoad.Value = i / 3.19
                ' endLoad is shared state. Clearing it here keeps the next load from stopping at
                ' once.
                If endLoad = True Then
                    stopLoading()
                    endLoad = False
                    Exit Sub
                End If
                If Not ReadOK Then
                    stopLoading()
                    Exit Sub
                End If
            Next
            ' Positions 100-179 are read here as bytes. SendAllData writes the string lengths into
            ' bytes 100-171.
            For i As Integer = 100 To 179
                ReadOK = GetFirmData(0, i)

                frmProgressBar.pbLoad.Value = (i - 4) / 3.19
                If endLoad = True Then
                    stopLoading()
                    endLoad = False
                    Exit Sub
                End If
                If Not ReadOK Then
                    stopLoading()
                    Exit Sub
                End If
            Next
            For i As Integer = 0 To 39
                ReadOK = GetFirmData(1, i)
                frmProgressBar.pbLoad.Value = (i + 189) / 3.19
                If endLoad = True Then
                    stopLoading()
                    endLoad = False
                    Exit Sub
                End If
                If Not ReadOK Then
                    stopLoading()
                    Exit Sub
                End If
            Next
            For i As Integer = 100 To 179
                ReadOK = GetFirmData(2, i)
                frmProgressBar.pbLoad.Value = (i + 128) / 3.19
                If endLoad = True Then
                    stopLoading()
                    endLoad = False
                    Exit Sub
                End If
                If Not ReadOK Then
                    stopLoading()
                    Exit Sub
                End If
            Next
            ' BYTEData still holds the values read before bytes 0-7 were zeroed, because the &HE5
            ' acknowledgements to Sendbyte do not touch the table. The 10 ms pause separates
            ' consecutive writes.
            For i As Integer = 0 To 7
                If BYTEData(i) = 1 Then
                    Sendbyte(i, 1)
                    wait(10)
                End If
                If i = 7 Then
                    frmMain.statUSB.ForeColor = Color.DarkGreen
                    frmMain.statUSB.Text = "Instrument Connected"
                End If

            Next
            Sendbyte(CommandList.SendPWMData, BYTEData(CommandList.SendPWMData)) 'get back to control mode
            stopLoading()
        Catch exc As Exception
            MsgBox(exc.ToString)
            stopLoading()
        End Try
    End Sub
    ''' <summary>
    ''' Writes the local tables to the instrument. Control 0 sends everything, 1 only bytes, 2 only
    ''' words and 3 only strings. Any other value sends no group but still runs the closing steps.
    ''' Replies are not checked, so only endLoad or an exception stops the run early.
    ''' </summary>
    Friend Shared Sub SendAllData(Optional ByVal control As Integer = 0)
        Try
            Sendbyte(CommandList.SendPWMData, 0)
            startLoading()
            Dim i As Integer
            If control = 0 Or control = 1 Then
                For i = 0 To 87
                    If i < 8 Then
                        Sendbyte(i, 0)
                    Else
                        Sendbyte(i, BYTEData(i))
                    End If
                    ' The divisor 2.72 makes a full run end near 99.6: byte 87 gives 32.0, byte
                    ' 171 gives 58.5, word 39 gives 73.2 and string 171 gives 99.6. A partial run
                    ' jumps straight into its group's range.
                    frmProgressBar.pbLoad.Value = i / 2.72
                    If endLoad = True Then
                        stopLoading()
                        endLoad = False
                        Exit Sub
                    End If
                Next

                ' Bytes 100-171 carry the length of each stored string. A Nothing entry in
                ' STRINGData throws here and ends the run through the Catch.
                For i = 100 To 171
                    Sendbyte(i, STRINGData(i).Length)
                    frmProgressBar.pbLoad.Value = (i - 12) / 2.72
                    If endLoad = True Then
                        stopLoading()
                        endLoad = False
                        Exit Sub
                    End If
                Next
            End If
            If control = 0 Or control = 2 Then
                For i = 0 To 39
                    SendWord(i, WORDData(i))
                    frmProgressBar.pbLoad.Value = (i + 160) / 2.72
                    If endLoad = True Then
                        stopLoading()
                        endLoad = False
                        Exit Sub
                    End If
                Next
            End If
            If control = 0 Or control = 3 Then
                For i = 100 To 171
                    SendString(i, STRINGData(i))
                    frmProgressBar.pbLoad.Value = (i + 100) / 2.72
                    If endLoad = True Then
                        stopLoading()
                        endLoad = False
                        Exit Sub
                    End If
                Next
            End If
            ' This runs for every control value. Even a partial send re-enables those of bytes 0-7
            ' that hold 1 and restores SendPWMData on the last pass, i = 7.
            For i = 0 To 7
                If BYTEData(i) = 1 Then
                    Sendbyte(i, 1)
                    wait(10)
                End If

                If i = 7 Then
                    Sendbyte(CommandList.SendPWMData, BYTEData(CommandList.SendPWMData)) 'get back to control mode
                    frmMain.statUSB.ForeColor = Color.DarkGreen
                    frmMain.statUSB.Text = "Instrument Connected"

                End If

            Next
            stopLoading()

        Catch exc As Exception
            MsgBox(exc.ToString)
            stopLoading()
        End Try
    End Sub

    ''' <summary>
    ''' Turns a hex dump such as "D5 0A" into bytes. Spaces are removed and each character pair is
    ''' parsed as base 16, giving &amp;HD5 and &amp;H0A. An odd character count returns Nothing, an
    ''' empty string gives an empty array, and a non-hex pair makes Convert.ToByte throw.
    ''' </summary>
    Friend Shared Function HexToByte(ByVal msg As String) As Byte()

        'remove any spaces from the string
        HexToByte = Nothing
        Dim i As Integer
        msg = msg.Replace(" ", "")

        'create a byte array the length of the
        'divided by 2 (Hex is 2 characters in length)

        If msg.Length Mod 2 = 0 Then
            Dim comBuffer(msg.Length / 2 - 1) As Byte
            ' i steps by 2, so i / 2 is a whole index.
            For i = 0 To msg.Length - 1 Step 2
                comBuffer(i / 2) = Convert.ToByte(msg.Substring(i, 2), 16)
            Next

            Return comBuffer
        Else
            msg = "Invalid format"
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Returns an empty string unless frmComm is visible. Otherwise it builds an uppercase dump
    ''' with each byte as two hex digits and a space, then adds a reading chosen by the code byte.
    ''' For example, D5 '0' 'A' 'F' 'F' 0 becomes "D5 30 41 46 46 00 Set Byte 10 TO 255 !".
    ''' </summary>
    Friend Shared Function ByteToHex(ByVal comByte() As Byte) As String
        'create a new StringBuilder object
        ByteToHex = ""
        Dim myString As String = ""
        If frmComm.Visible = True Then

            Dim b As Byte
            Dim builder As New System.Text.StringBuilder(comByte.Length * 3)
            For Each b In comByte
                builder.Append(Convert.ToString(b, 16).PadLeft(2, "0"c).PadRight(3, " "c))
            Next b
            myString = builder.ToString().ToUpper()
            'Returns a string representation of the byte array in Hex

            Dim j As Integer = 0
            Dim len As Integer = 0
            Dim valueKind As Integer

            ' position only steers the text filter below: digits and '.' below 172, printable
            ' ASCII from 172.
            Dim position As Integer = Bytes2num(comByte, 1)
            valueKind = 0
            ' valueKind selects how the rest is decoded: 0 as a byte value, 1 as a word, 2 as text, 3 as
            ' nothing. An unlisted first byte keeps valueKind 0.
            Select Case comByte(0)
                Case &HD0
                    myString = myString & "Get Byte " & Bytes2num(comByte, 1).ToString
                    valueKind = 3
                Case &HD1
                    myString = myString & "Get Word " & Bytes2num(comByte, 1).ToString
                    valueKind = 3
                Case &HD2
                    myString = myString & "Get String " & Bytes2num(comByte, 1).ToString
                    valueKind = 3
                Case &HD8
                    myString = myString & "RPC Call " & Bytes2num(comByte, 1).ToString
                    valueKind = 3
                Case &HD5
                    myString = myString & "Set Byte " & Bytes2num(comByte, 1).ToString & " TO "
                    valueKind = 0
                Case &HD6
                    myString = myString & "Set Word " & Bytes2num(comByte, 1).ToString & " TO "
                    valueKind = 1
                Case &HD7
                    myString = myString & "Set String " & Bytes2num(comByte, 1).ToString & " TO "
                    valueKind = 2
                Case &HE0
                    myString = myString & "Byte " & Bytes2num(comByte, 1).ToString & " = "
                    valueKind = 0
                Case &HE1
                    myString = myString & "Word " & Bytes2num(comByte, 1).ToString & " = "
                    valueKind = 1
                Case &HE2
                    myString = myString & "String " & Bytes2num(comByte, 1).ToString & " = "
                    valueKind = 2
                Case &HE5
                    myString = myString & "Byte " & Bytes2num(comByte, 1).ToString & " was set TO "
                    valueKind = 0
                Case &HE6
                    myString = myString & "Word " & Bytes2num(comByte, 1).ToString & " was set TO "
                    valueKind = 1
                Case &HE7
                    myString = myString & "String " & Bytes2num(comByte, 1).ToString & " was set TO "
                    valueKind = 2
                Case &HE8
                    myString = myString & "RPC Received " & Bytes2num(comByte, 1).ToString
                    valueKind = 3

            End Select

            If valueKind = 0 Then
                myString = myString & Bytes2num(comByte, 3).ToString & " !"
            End If

            If valueKind = 1 Then
                Dim value As Double
                ' Words are shown offset by 32768 and scaled by 1000, so "8FA0" (36768) shows as 4
                ' and "8000" as 0.
                value = (Bytes2num(comByte, 3, 4) - 32768) / 1000
                myString = myString & value.ToString & " !"
            End If

            If valueKind = 2 Then
                Dim ssstring() As Byte

                ' Up to 19 text bytes are taken from index 3; an 8-byte frame gives len 5. ReDim
                ' ssstring(len) makes len+1 elements, so the last one stays 0 and ends the scan
                ' below even when every copied byte is accepted.
                If comByte.Length < 22 Then
                    len = comByte.Length - 3
                Else
                    len = 19
                End If
                ReDim ssstring(len)
                Array.Copy(comByte, 3, ssstring, 0, len)
                Dim k As Integer = 0
                Dim valid As Boolean
                Do
                    If position < 172 Then
                        ' And binds tighter than Or, so this accepts '.' or a digit 0-9.
                        valid = ssstring(k) = Asc(".") Or ssstring(k) > 47 And ssstring(k) < 58
                    Else
                        valid = ssstring(k) > 31 And ssstring(k) < 127
                    End If

                    ' j ends as the count of leading accepted bytes. With '1' '.' '5' 0 it is 3,
                    ' giving "1.5"; with none accepted, the array becomes empty.
                    If valid Then
                        k = k + 1
                        j = k
                    End If
                Loop Until valid = False
                ReDim Preserve ssstring(j - 1)

                myString = myString & System.Text.Encoding.Default.GetString(ssstring) & " !"

            End If


            ByteToHex = myString
        End If
    End Function

    '' Converts 1 or 2 bytes to an integer
    Friend Shared Function Bytes2num(ByRef BYTEarray() As Byte, ByVal start As Short, Optional ByVal length As Short = 2) As Integer
        ' Reads 2 hex digits stored as ASCII characters from start (4 when length is 4, 2 for any
        ' other length) and parses them base 16, so '8','0','0','0' gives 32768. If the byte at
        ' start is 0, the same field 64 bytes further on is read instead. If that is also 0, a
        ' message is shown and 99999 is returned, which ProcessStream treats as failure. Non-hex
        ' characters make Convert.ToInt32 throw.
        Dim BytesStr As String = String.Empty
        Dim tempnum As Integer

        If BYTEarray(start) <> Nothing Then
            If length = 4 Then
                BytesStr = Chr(BYTEarray(start)) & Chr(BYTEarray(start + 1)) & Chr(BYTEarray(start + 2)) & Chr(BYTEarray(start + 3))

                tempnum = Convert.ToInt32(BytesStr, 16)
                Return Convert.ToInt32(BytesStr, 16)
            Else
                BytesStr = Chr(BYTEarray(start)) & Chr(BYTEarray(start + 1))
                tempnum = Convert.ToInt32(BytesStr, 16)
                Return Convert.ToInt32(BytesStr, 16)
            End If
        ElseIf BYTEarray(start + 64) <> Nothing Then
            If length = 4 Then
                BytesStr = Chr(BYTEarray(start + 64)) & Chr(BYTEarray(start + 65)) & Chr(BYTEarray(start + 66)) & Chr(BYTEarray(start + 67))
                tempnum = Convert.ToInt32(BytesStr, 16)
                Return Convert.ToInt32(BytesStr, 16)
            Else
                BytesStr = Chr(BYTEarray(start + 64)) & Chr(BYTEarray(start + 65))
                tempnum = Convert.ToInt32(BytesStr, 16)
                Return Convert.ToInt32(BytesStr, 16)
            End If
        Else
            MsgBox("error in Bytes2num")
            Return 99999
        End If
    End Function

    '' Fills the ByteArray() variable with hex chars -
    '' depending on the integer number and the starting point of
    '' the byte array
    Friend Shared Sub Num2bytes(ByRef retarray() As Byte, ByVal number As Integer, ByVal start As Short, Optional ByVal bytes As Short = 2)
        ' Writes number as uppercase hex ASCII into retarray from start. With bytes 2, a one-digit
        ' value gets one leading zero; with bytes 4, values below 4096 are padded to four digits,
        ' so 300 becomes "012C". Exactly bytes characters are written, so 10 with bytes 2 stores
        ' '0' at start and 'A' at start+1.
        Dim Numstr As String = Hex(number)

        If bytes = 2 And number < 16 Then Numstr = "0" & Numstr
        If bytes = 4 Then
            If number < 16 Then
                Numstr = "000" & Numstr
            ElseIf number < 256 Then
                Numstr = "00" & Numstr
            ElseIf number < 4096 Then
                Numstr = "0" & Numstr
            End If
        End If

        For i As Short = 1 To bytes
            retarray(i + start - 1) = Asc(Mid(Numstr, i, 1))
        Next
    End Sub

    ''' <summary>
    ''' Waits like wait, but moves pbLoad from 0 towards 99 in proportion to elapsed time; halfway
    ''' through a 3000 ms interval it is about 49.5. An interval of 0 or less returns at once,
    ''' before any division.
    ''' </summary>
    Friend Shared Sub waitbar(ByVal interval As Integer)
        Dim sw As New Stopwatch()
        sw.Start()
        Do While sw.ElapsedMilliseconds < interval
            Application.DoEvents()
            frmProgressBar.pbLoad.Value = sw.ElapsedMilliseconds / interval * 99
        Loop
        sw.Stop()
    End Sub

    '' This blocks code execution for the length of the interval
    '' specified in ms
    Friend Shared Sub wait(ByVal interval As Integer)
        ' Window messages are processed during the wait, so other event handlers can run before it
        ' returns. A non-positive interval returns immediately.
        Dim sw As New Stopwatch()
        sw.Start()
        Do While sw.ElapsedMilliseconds < interval
            Application.DoEvents()
        Loop
        sw.Stop()
    End Sub

    '' Takes a formatted byte array and updates the variables
    '' held in BYTEData and WORDData... This will do a lot of checking
    '' to validate the data read back from the instrument.
    Friend Shared Function ProcessStream(ByVal input() As Byte) As Boolean
        ' Decodes the reply by its code byte, stores the value at the position from indexes 1-2,
        ' and returns True when the reply was accepted. ValidReply is set alongside for the
        ' &HE0-&HE8 codes. A position of 99999, an input with UBound 1 or less, or an unlisted
        ' code returns False.
        Dim validData As Boolean = False ' Indicates a valid data reply
        Dim i As Integer
        Dim j As Integer
        Dim value As Integer
        Dim LenMsg As Integer
        Dim Tempstr As String
        Dim SSstring() As Byte
        Dim temparray() As Byte
        Dim position As Integer
        Dim pos As Integer
        Dim valid As Boolean

        If UBound(input) > 1 Then
            position = Bytes2num(input, 1)

            If position = 99999 Then
                Return False
            End If

            ' temparray refers to the same array as input, not a copy, so writing through it
            ' before it is reassigned changes input.
            temparray = input

            Select Case input(0)
                Case &HE0
                    LenMsg = Bytes2num(input, 3)
                    ' Two hex digits can only yield 0-255, so the Else branch is reached only when
                    ' Bytes2num returns its 99999 error value.
                    If LenMsg >= 0 And LenMsg < 256 Then
                        BYTEData(position) = LenMsg
                        validData = True
                        ValidReply = True

                        ' The SendPWMData byte decides which of the Enable and Disable buttons is
                        ' visible, and stopLoading reads that to set the button state.
                        If position = CommandList.SendPWMData Then
                            If LenMsg = 0 Then
                                frmMain.Disable.Visible = False
                                frmMain.Enable.Visible = True
                            Else
                                frmMain.Disable.Visible = True
                                frmMain.Enable.Visible = False
                            End If
                        End If

                        ' A nonzero Reset byte also fetches strings 172-179. Each GetFirmData call
                        ' re-enters SendRecLoop and this function and overwrites FullBuffer, and
                        ' validData ends as the result of the last fetch.
                        If position = CommandList.Reset Then
                            If LenMsg = 0 Then
                                frmMain.btConnected.Visible = False
                                frmMain.btDisconnected.Visible = True
                                frmMain.btDownload.Enabled = False
                                frmMain.btUpload.Enabled = False
                            Else
                                frmMain.btConnected.Visible = True
                                frmMain.btDisconnected.Visible = False
                                frmMain.btDownload.Enabled = True
                                frmMain.btUpload.Enabled = True
                                frmMain.statUSB.ForeColor = Color.DarkGreen
                                frmMain.statUSB.Text = "Instrument Connected - Upload or Download Necessary"
                                For pos = 172 To 179
                                    validData = GetFirmData(2, pos)
                                Next
                            End If
                        End If


                    Else
                        validData = False
                        ValidReply = False
                    End If
                Case &HE1
                    ' Four hex digits give 0-65535, and the raw value is stored; ByteToHex shows
                    ' it as (value - 32768) / 1000.
                    LenMsg = Bytes2num(input, 3, 4)
                    If LenMsg >= 0 And LenMsg < 65536 Then
                        WORDData(position) = LenMsg
                        ValidReply = True
                        validData = True
                    Else
                        validData = False
                        ValidReply = False
                    End If
                Case &HE2
                    LenMsg = UBound(input)
                    j = 0
                    ' The 20 elements hold the 19 bytes copied from index 3, so input needs at
                    ' least 22 bytes. The extra 0 element ends the scan, which accepts the same
                    ' characters as in ByteToHex.
                    ReDim SSstring(19)
                    Array.Copy(input, 3, SSstring, 0, 19)

                    Do
                        If position < 172 Then
                            valid = SSstring(j) = Asc(".") Or SSstring(j) > 47 And SSstring(j) < 58
                        Else
                            valid = SSstring(j) > 31 And SSstring(j) < 127
                        End If

                        If valid Then
                            j = j + 1
                            i = j
                        End If
                    Loop Until valid = False
                    ReDim Preserve SSstring(i - 1)
                    Try
                        Tempstr = System.Text.Encoding.Default.GetString(SSstring)

                        ' An empty result is replaced by a default: "0.001" below position 108,
                        ' "0.0" from 108 to 171, and an empty string from 172. Below 108, "0.000"
                        ' is also replaced by "0.001".
                        If i = 0 Then
                            If position < 172 Then
                                Tempstr = "0.0"
                                If position < 108 Then
                                    Tempstr = "0.001"
                                End If
                            Else
                                Tempstr = String.Empty
                            End If
                        Else
                            If position < 108 Then
                                If Tempstr.CompareTo("0.000") = 0 Then
                                    Tempstr = "0.001"
                                End If
                            End If
                        End If

                        STRINGData(position) = Tempstr
                        ValidReply = True
                        validData = True
                    Catch ex As Exception
                        MsgBox("string error in ProcessStream")
                    End Try
                ' These replies are accepted without changing any table.
                Case &HE5, &HE6, &HE7
                    ValidReply = True
                    validData = True
                Case &HE8
                    ValidReply = True
                    validData = True
                    ' The &HE8 reply is accepted after a 100 ms wait.
                    wait(100)
                Case &HDF 'find fast return 
                    LenMsg = UBound(input)
                    LenMsg = LenMsg - 2 'minus first byte and length
                    pos = position
                    ' Byte values are 2 hex characters each, from index 3 up to UBound - 2, stored
                    ' from BYTEData(position) on. With UBound 8, i takes 3 and 5, giving two
                    ' values.
                    For i = 3 To LenMsg Step 2
                        value = Bytes2num(input, i, 2)
                        BYTEData(pos) = value
                        pos = pos + 1
                    Next
                    ReDim Preserve temparray(5)
                    temparray(0) = &HEF
                    Num2bytes(temparray, pos - position, 3)
                    temparray(5) = 0
                    validData = True
                Case &HF2 'fast return
                    LenMsg = UBound(input)
                    pos = position
                    i = (pos - position) * 4 + 3
                    ' Words are packed as 4 hex characters each from index 3, up to the first 0
                    ' byte. Each value goes to consecutive WORDData slots from position. With
                    ' position 10 and "8000", "8FA0", 0, WORDData(10) = 32768 and WORDData(11) =
                    ' 36768. A reply without a 0 after the last word runs past the array and
                    ' throws.
                    While (input(i) <> 0)
                        value = Bytes2num(input, i, 4)
                        ' Values more than 10000 away from 32768 are replaced by 32768, which
                        ' ByteToHex shows as 0. "2000" is 8192 and is stored as 32768.
                        If value < 22768 Or value > 42768 Then
                            value = 32768
                        End If
                        WORDData(pos) = value
                        pos = pos + 1
                        i = (pos - position) * 4 + 3
                    End While
                    temparray = New Byte(5) {}
                    Num2bytes(temparray, position, 1)
                    temparray(0) = &HF3
                    Num2bytes(temparray, pos - position + 2, 3)
                    temparray(5) = 0

                    validData = True
                Case &HD7
                    LenMsg = UBound(input)
                    ' temparray still refers to input here, so this sets input(0) to &HE7. When
                    ' called from SendRecLoop, that is FullBuffer's first byte.
                    temparray(0) = &HE7
                    ' The text covers input(3) through input(UBound - 1) and is decoded as ASCII
                    ' without filtering. With UBound 7 that is four bytes, indexes 3-6.
                    ReDim SSstring(LenMsg - 4)
                    Array.Copy(input, 3, SSstring, 0, LenMsg - 3)
                    STRINGData(position) = System.Text.Encoding.ASCII.GetString(SSstring)
                    validData = True

                Case Else
                    ' Oh no.... we have a serious problem !!!
            End Select
        Else
            Return validData
        End If
        Return validData
    End Function

End Class
