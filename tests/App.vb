Imports Model3800.My.MyProject

''' <summary>
''' The program as its user has it: started as My.MyApplication starts it, by showing its main
''' form, on the test's UI thread.
''' </summary>
Friend Module App
    ''' <summary>
    ''' Closes the running program, if any, and starts it again, with the instrument attached or not.
    ''' </summary>
    Friend Sub Start(Optional ByVal attached As Boolean = True)
        Ui.Run(Sub()
                   If Forms.frmMain.Visible Then Forms.frmMain.Close()
                   ' What a new process starts with; closing told the instrument to go back to its
                   ' front panel, and its user sets it to computer control again.
                   CaldaRen.myDeviceDetected = False
                   CaldaRen.Connected = False
                   Device.SetByte(197, 1)
                   Environment.SetEnvironmentVariable("MODEL3800_NO_DEVICE", If(attached, Nothing, "1"))
                   Ui.Clear()
                   Forms.frmMain.Show()
                   Environment.SetEnvironmentVariable("MODEL3800_NO_DEVICE", Nothing)
               End Sub)
    End Sub

    ''' <summary>Starts the program unless it is running connected to the instrument.</summary>
    Friend Sub Connected()
        Dim running As Boolean
        Ui.Run(Sub() running = Forms.frmMain.Visible AndAlso CaldaRen.Connected AndAlso Forms.frmMain.btConnected.Visible)
        If Not running Then Start()
        Ui.Clear()
    End Sub
End Module
