Public Class frmComm

    ''' <summary>
    ''' Marks the monitor as open; the Disposed handler clears the same flag.
    ''' </summary>
    Private Sub frmComm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
       
        rtbDisplay.Text = "Starting Up" + Environment.NewLine
        controlload = True

    End Sub

    ''' <summary>
    ''' Sends the hex typed in txtSend and then reads one reply of up to 64 bytes from the bulk
    ''' pipe.
    ''' </summary>
    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        ' 64 bytes (indices 0 to 63), matching the 64UI length passed to the read.
        Dim bReceiveBuffer() As Byte = New Byte(63) {}

        Try
            ' The flag is cleared and the button enabled again in Finally, even when the send or
            ' read throws.
            frmCommButton = True ' make sure we know the button was pressed
            btnSend.Enabled = False
            Dim success As Boolean
            Dim bytedata() As Byte
            bytedata = HexToByte(txtSend.Text)
            success = frmMain.SendDataViaInterruptTransfer(bytedata) ' use this one for the USB port
            If success Then
                wait(10)    ' sometimes the 3800 responds too slow
                success = frmMain.ReadDataViaBulkTransfer(bReceiveBuffer, 64UI) ' read response from the bulk pipe
            Else
                MsgBox("the Model 3800 is not responding. Try replugging in the USB")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            frmCommButton = False
            btnSend.Enabled = True
        End Try

    End Sub

    ''' <summary>
    ''' Runs on Disposed rather than FormClosing, so the menu check and the open flag are cleared
    ''' however the form goes away.
    ''' </summary>
    Private Sub frmComm_Disposed(sender As System.Object, e As System.EventArgs) Handles Me.Disposed
        frmMain.MonitorCommsToolStripMenuItem.Checked = False
        controlload = False
    End Sub

    ''' <summary>
    ''' The result of the read is not checked here.
    ''' </summary>
    Private Sub ReadBulk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadBulk.Click   ' does not send data, it just does a read
        Dim bReceiveBuffer() As Byte = New Byte(63) {}

        Try
            frmCommButton = True ' make sure we know the button was pressed
            frmMain.ReadDataViaBulkTransfer(bReceiveBuffer, 64UI) ' read this many bytes from the bulk pipe
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            frmCommButton = False
        End Try
    End Sub

    Private Sub btnSendOnly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendOnly.Click
        Try
            frmCommButton = True ' make sure we know the button was pressed
            Dim success As Boolean
            Dim bytedata() As Byte
            bytedata = HexToByte(txtSend.Text)
            success = frmMain.SendDataViaInterruptTransfer(bytedata) ' send the data via INTERRUPT transfer
            If (success = False) Then
                MsgBox("the Model 3800 is not responding. Try replugging in the USB")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            frmCommButton = False
        End Try
    End Sub

#Region "FirmData functions"
    Private Sub GetByte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetByte.Click
        frmCommButton = True ' make sure we know the button was pressed
        ' GetFirmData type codes: 0 is byte, 1 is word, 2 is string.
        GetFirmData(0, Convert.ToInt32(Index.Value))
        frmCommButton = False
    End Sub

    Private Sub GetWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetWord.Click
        frmCommButton = True ' make sure we know the button was pressed
        GetFirmData(1, Convert.ToInt32(Index.Value))
        frmCommButton = False
    End Sub

    Private Sub GetString_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetString.Click
        frmCommButton = True ' make sure we know the button was pressed
        GetFirmData(2, Convert.ToInt32(Index.Value))
        frmCommButton = False
    End Sub

    Private Sub SetByte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetByte.Click
        frmCommButton = True ' make sure we know the button was pressed
        Sendbyte(Convert.ToInt32(Index.Value), Convert.ToInt32(ByteVal.Value))
        frmCommButton = False
    End Sub

    Private Sub SetWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetWord.Click
        frmCommButton = True ' make sure we know the button was pressed
        SendWord(Convert.ToInt32(Index.Value), Convert.ToInt32(WordVal.Value))
        frmCommButton = False
    End Sub

    Private Sub SetString_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetString.Click
        frmCommButton = True ' make sure we know the button was pressed
        SendString(Convert.ToInt32(Index.Value), myString.Text)
        frmCommButton = False
    End Sub

    Private Sub btSetName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSetName.Click
        frmCommButton = True ' make sure we know the button was pressed
        ' Strings go to indices 189 (serial number) and 181 to 184 (revisions).
        SendString(189, mySN.Text)

        SendString(181, txtFPGA.Text)
        SendString(182, txtCom.Text)
        SendString(183, txtAmulet.Text)
        SendString(184, txtMCU.Text)

        ' The save flag is sent only after all five strings, so SaveRPC stores the new values.
        Sendbyte(196, 1) ' there is a change to the firm data that must be saved
        wait(50)
        SaveRPC()
        frmCommButton = False
    End Sub

    Private Sub AllBytes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllBytes.Click
        Try
            frmCommButton = True ' make sure we know the button was pressed
            Dim success As Boolean
            ' Byte indices 96 to 99 and 180 to 198 are skipped. The first failed read stops the
            ' whole scan, and Exit Sub still runs Finally.
            For i As Integer = 0 To 95
                success = GetFirmData(0, i)
                If Not success Then
                    Exit Sub
                End If
            Next
            For i As Integer = 100 To 179
                success = GetFirmData(0, i)
                If Not success Then
                    Exit Sub
                End If
            Next

            ' Index 199 is read last and its result is not checked.
            success = GetFirmData(0, CommandList.SendPWMData)

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            frmCommButton = False
        End Try
    End Sub
    Private Sub AllWords_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllWords.Click
        Try
            frmCommButton = True ' make sure we know the button was pressed
            Dim success As Boolean
            ' Word indices 0 to 39; the scan stops at the first failed read.
            For i As Integer = 0 To 39
                success = GetFirmData(1, i)
                If Not success Then
                    Exit Sub
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            frmCommButton = False
        End Try
    End Sub

    Private Sub AllStrings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllStrings.Click
        Try
            frmCommButton = True ' make sure we know the button was pressed
            Dim success As Boolean
            ' Only string indices 100 to 179 are read, so the serial and revision strings at 181
            ' to 189 do not appear here.
            For i As Integer = 100 To 179
                success = GetFirmData(2, i)
                If Not success Then
                    Exit Sub
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            frmCommButton = False
        End Try
    End Sub

    Private Sub SallBytes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SallBytes.Click
        frmCommButton = True ' make sure we know the button was pressed
        ' SendAllData numbers from 1 (bytes, words, strings = 1, 2, 3), unlike the 0-based codes
        ' of GetFirmData.
        endLoad = False
        SendAllData(1)
        frmCommButton = False
    End Sub

    Private Sub SallWords_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SallWords.Click
        frmCommButton = True ' make sure we know the button was pressed
        endLoad = False
        SendAllData(2)
        frmCommButton = False
    End Sub

    Private Sub SallStrings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SallStrings.Click
        frmCommButton = True ' make sure we know the button was pressed
        endLoad = False
        SendAllData(3)
        frmCommButton = False
    End Sub

    Private Sub nmCommWait_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmCommWait.ValueChanged
        ' The spinner limits commwait to 1 to 50000.
        commwait = Convert.ToInt32(nmCommWait.Value)
    End Sub

    Private Sub btClear_Click(sender As System.Object, e As System.EventArgs) Handles btClear.Click
        rtbDisplay.Clear()
    End Sub

#End Region

End Class
