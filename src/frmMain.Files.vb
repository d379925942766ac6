' Loads and saves the instrument settings as a tab-separated text file, and handles the main
' window's edit, view, window, help and reset menu commands. OpenFile reads one row per line,
' checks each row label against checkfile, and passes every value through CheckByte, CheckString
' or CheckWord. Each of these either returns the value to store or throws, and the results fill
' BYTEData, STRINGData and WORDData. SaveFile and mySaveAs write the same three arrays back in the
' same row order, turning WORDData back into decimal text. CheckString reads the resolution bytes
' at BYTEData 72–79, so the byte rows must be loaded before the time rows, and the fixed row order
' ensures this.
Imports System.ComponentModel
Imports System.IO
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Status-bar label for the instrument link; the reset command sets it to red "No Instrument
    ''' Communication".
    ''' </summary>
    Public WithEvents statUSB As System.Windows.Forms.ToolStripStatusLabel

#Region "Check Instrument File Functions"

    ''' <summary>
    ''' Checks one byte-row value against the range allowed for position i, where i = column + 8 ×
    ''' row (0–87), and returns it or throws. Positions 0–7, 48–55 and 80–95 allow only 0 or 1; 8–15
    ''' allow 0–25; 16–23 allow 0–100; 24–31 allow 0–7; 32–39 allow 0–5; 40–47 and 64–79 allow 0–3;
    ''' 56–63 allow 0–255.
    ''' </summary>
    Friend Function CheckByte(ByVal i As Integer, ByVal teststring As String) As Byte
        Dim value As Byte
        Try
            ' Convert.ToByte throws on text that is not a whole number in 0–255, such as "1.5" or
            ' "300", so those values fail before any range test.
            value = Convert.ToByte(teststring)
            ' Or does not short-circuit, but every operand is a plain comparison, so that is
            ' harmless. For example, i = 50 matches the second group and accepts only 0 or 1.
            If i < 8 Or (i > 47 And i < 56) Or (i > 79 And i < 96) Then
                If (value = 0 Or value = 1) Then
                    Return value
                Else
                    Throw New Exception("Bad byte range for status, sync, or siu. POS:" + i.ToString)
                End If
            ElseIf i > 7 And i < 16 Then
                If value >= 0 And value < 26 Then
                    Return value
                Else
                    Throw New Exception("Bad byte range trigger. POS:" + i.ToString)
                End If
            ElseIf i > 15 And i < 24 Then
                If value >= 0 And value < 101 Then
                    Return value
                Else
                    Throw New Exception("Bad byte range train number. POS:" + i.ToString)
                End If
            ElseIf i > 23 And i < 32 Then
                If value >= 0 And value < 8 Then
                    Return value
                Else
                    Throw New Exception("Bad byte range siu scaling. POS:" + i.ToString)
                End If
            ElseIf i > 31 And i < 40 Then
                If value >= 0 And value < 6 Then
                    Return value
                Else
                    Throw New Exception("Bad byte range waveform. POS:" + i.ToString)
                End If
            ElseIf (i > 39 And i < 48) Or (i > 63 And i < 72) Then
                If value >= 0 And value < 4 Then
                    Return value
                Else
                    Throw New Exception("Bad byte range for ac, or gate. POS:" + i.ToString)
                End If
            ElseIf i > 71 And i < 80 Then
                If value >= 0 And value < 4 Then
                    ' Besides returning the value, a resolution byte is mirrored into ResRes by
                    ' channel, so position 74 sets ResRes(2).
                    ResRes(i - 72) = value
                    Return value
                Else
                    Throw New Exception("Bad byte range for resolution. POS:" + i.ToString)
                End If
            ElseIf i > 55 And i < 64 Then
                ' Convert.ToByte has already rejected anything outside 0–255, so any combination
                ' byte that parses passes here.
                If value >= 0 And value < 256 Then
                    Return value
                Else
                    Throw New Exception("Bad byte range combination. POS:" + i.ToString)
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
        ' Reached only for i of 96 or more, which no byte row produces; Nothing as a Byte returns
        ' 0.
        Return Nothing
    End Function

    ''' <summary>
    ''' Checks one time value at position i (100–171) and returns it as text with exactly three
    ''' decimals. The upper limit depends on the channel's resolution byte: resolution 0 allows
    ''' values below about 900000, and each step up multiplies the limit by ten. An unknown
    ''' resolution falls back to the lowest limit.
    ''' </summary>
    Friend Function CheckString(ByVal i As Integer, ByVal teststring As String) As String
        Dim teststr As String
        ' Positions run 100, 101, … row by row, so (i − 100) Mod 8 gives the column. For example,
        ' i = 117 is channel 1, whose resolution is BYTEData(73).
        Dim channel As Integer = (i - 100) Mod 8
        Dim maxValue As Double
        Select Case BYTEData(72 + channel)
            Case 0
                maxValue = 900000.001
            Case 1
                maxValue = 9000000.001
            Case 2
                maxValue = 90000000.0001
            Case 3
                maxValue = 900000000.00001
            Case Else
                maxValue = 900000.001
        End Select
        Try
            Dim d As Decimal
            ' TryParse uses the current culture, so the decimal separator must match the machine's
            ' settings.
            If Decimal.TryParse(teststring, d) Then
                If (d >= 0) And (d < maxValue) Then
                    ' Math.Round on a Decimal rounds halves to even by default, so 1.2345 becomes
                    ' "1.234" and 1.2355 becomes "1.236".
                    teststr = Math.Round(d, 3).ToString("0.000")
                    ' Only the first time row (positions 100–107) has a floor: anything that
                    ' rounds below 0.001, including 0, is stored as "0.001". Later rows keep
                    ' "0.000".
                    If (i < 108 And i > 99) Then
                        If (d < 0.001) Then
                            teststr = "0.001"
                        End If
                    End If
                    Return teststr
                Else
                    Throw New Exception("Bad Time value in File. Pos:" + i.ToString + " Value: " + teststring + " !!")
                End If
            Else
                Throw New Exception("Bad Time value in File. Pos:" + i.ToString + " Value: " + teststring + " !!")
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Converts a signed decimal (for example volts) into an unsigned 16-bit code centred on 32768,
    ''' with 1000 codes per unit. For example, "2.5" gives 2500 + 32768 = 35268.
    ''' </summary>
    Friend Function CheckWord(ByVal i As Integer, ByVal teststring As String) As Integer
        Dim value As Integer
        Try
            Dim dfac As Double = Convert.ToDouble(teststring) * 1000
            ' Convert.ToUInt16 rounds the double to the nearest integer and throws
            ' OverflowException outside 0–65535, so values beyond about ±32.7 fail here rather
            ' than in the range tests below.
            value = Convert.ToUInt16(dfac + 32768)
            If i < 8 Then
                ' The first row (positions 0–7) is the offset, limited to codes 27768–37768, which
                ' is −5.000 to +5.000.
                If value > 27767 And value < 37769 Then
                    Return value
                Else
                    Throw New Exception("Bad Offset value in File. Pos:" + i.ToString + " Value: " + teststring + " !!")
                End If
            Else
                ' The remaining rows are amplitudes, limited to codes 22768–42768, which is
                ' −10.000 to +10.000.
                If value > 22767 And value < 42769 Then
                    Return value
                Else
                    Throw New Exception("Bad Amplitude value in File. Pos:" + i.ToString + " Value: " + teststring + " !!")
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return Nothing
    End Function

#End Region

#Region "File Services"

    ''' <summary>
    ''' Lets the user pick a settings file, validates it row by row into the shared arrays, and
    ''' then, if an instrument is connected, pushes all the data to it and shows the two child
    ''' windows. Any failure lands in the single Catch below.
    ''' </summary>
    Private Sub OpenFile(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click, OpenToolStripButton.Click
        Dim openDialog As New OpenFileDialog()
        Dim currentLine As String = ""
        Dim field As Integer
        Dim columns(8) As String
        Dim result As Integer
        endLoad = False
        Try
            If (Connected) Then
                ' The connected instrument is sent SendPWMData with 0 before the dialog opens, and
                ' again before the full data upload after a good load.
                Call comm.Sendbyte(CommandList.SendPWMData, 0)
            End If
            openDialog.InitialDirectory = lastFile
            openDialog.Filter = "DRADEREX files(*.draderex)|*.draderex|Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
            frmUnitsRes.Visible = False
            frmPanel.Visible = False

            If openDialog.ShowDialog(Me) = DialogResult.OK Then
                Dim filenm As String = openDialog.FileName

                ' The path is recorded before parsing; the Catch clears lastFile again when loading
                ' fails, so Save does not write over the rejected file.
                lastPath = Path.GetDirectoryName(filenm)
                lastFile = filenm
                Me.Text = "Northwind Labs Model 3800 MultiStim -- " + lastFile
                statOther.ForeColor = Color.DarkRed
                statOther.Text = ""

                If File.Exists(filenm) Then
                    Using sr As StreamReader = File.OpenText(filenm)
                        field = 0
                        Dim cnt As Integer
                        Dim posn As Integer
                        cnt = 0
                        While sr.Peek <> -1
                            ' ReadLine strips the line ending, and a CRLF is added back so the
                            ' split always yields a trailing empty column after the eighth value.
                            ' A row with fewer than eight values makes columns(cnt) go out of
                            ' range and fails the load.
                            currentLine = sr.ReadLine() + vbCrLf
                            columns = currentLine.Split(New String() {vbTab, vbLf, vbCrLf}, StringSplitOptions.None)
                            result = String.Compare(columns(0), checkfile(field))
                            ' Each label must equal checkfile at the same field number, so rows
                            ' must appear in a fixed order. Field 0 is the header line and carries
                            ' no data. A mismatch stops reading and fails the load in the Catch.
                            If String.Compare(columns(0), checkfile(field)) <> 0 Then
                                Throw New Exception("File Read Error")
                            End If
                            ' Fields 1–11 fill BYTEData 0–87. For example, field 3, column 2 gives
                            ' posn = 1 + 16 = 17, a train-number position.
                            If field > 0 And field < 12 Then
                                For cnt = 1 To 8
                                    posn = ((cnt - 1) + ((field - 1) * 8))
                                    BYTEData(posn) = CheckByte(posn, columns(cnt))
                                Next cnt
                            End If
                            ' Fields 12–20 fill STRINGData 100–171. For example, field 13, column
                            ' 1 gives 0 + 8 + 100 = 108.
                            If field > 11 And field < 21 Then
                                For cnt = 1 To 8
                                    posn = ((cnt - 1) + ((field - 12) * 8)) + 100
                                    STRINGData(posn) = CheckString(posn, columns(cnt))
                                Next cnt
                            End If
                            ' Fields 21–25 fill WORDData 0–39. Field 21 holds the offsets and the
                            ' rest hold amplitudes, matching CheckWord's position test. Lines
                            ' after field 25 are only checked against their label.
                            If field > 20 And field < 26 Then
                                For cnt = 1 To 8
                                    posn = ((cnt - 1) + ((field - 21) * 8))
                                    WORDData(posn) = CheckWord(posn, columns(cnt))
                                Next cnt
                            End If
                            field = field + 1
                        End While
                    End Using
                    openDialog.Reset()
                    SaveToolStripMenuItem.Enabled = True
                    SaveToolStripButton.Enabled = True
                    SaveAsToolStripMenuItem.Enabled = True
                    If (Connected) Then
                        mnuSaveFlash.Enabled = True
                        mnuLoad.Enabled = True
                        Disable.Visible = False
                        Enable.Visible = True
                        ' After a good load the full data set is sent with SendAllData(0), so the
                        ' instrument matches the file at once.
                        Call comm.Sendbyte(CommandList.SendPWMData, 0)
                        Call comm.SendAllData(0)
                    Else
                        mnuSaveFlash.Enabled = False
                        mnuLoad.Enabled = False
                    End If
                    frmUnitsRes.LoadForm()
                    frmUnitsRes.Visible = True
                    UnitsAndResolutionToolStripMenuItem.Checked = True
                    frmPanel.LoadForm()
                    frmPanel.Visible = True
                    ' The instrument panel is placed at the top-left of the MDI area each time a
                    ' file loads.
                    frmPanel.Location = New Point(0, 0)
                    InstrumentControlsToolStripMenuItem.Checked = True
                Else
                    MsgBox("File Does Not Exist")
                End If
            End If
        Catch ex As Exception

            ' A validation error can leave earlier positions already overwritten. The arrays are
            ' not restored; only the child windows are hidden, the title reset and lastFile
            ' cleared.
            MsgBox(ex.ToString)
            ' Runs for any exception in the Try, including a missing label, an out-of-range value
            ' or a short row. The full exception text is shown to the user.
            openDialog.Reset()
            frmPanel.Visible = False
            InstrumentControlsToolStripMenuItem.Checked = False
            frmUnitsRes.Visible = False
            UnitsAndResolutionToolStripMenuItem.Checked = False
            statOther.ForeColor = Color.DarkRed
            statOther.Text = "Bad File Load"
            Me.Text = "Northwind Labs Model 3800 MultiStim -- No File"
            lastFile = String.Empty
        End Try
    End Sub

    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cut copies the focused control's text to the clipboard first and then empties that control.
    ''' </summary>
    Private Sub CutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click
        CopyToolStripMenuItem_Click(sender, e)
        If Me.ActiveMdiChild Is Nothing Then Exit Sub
        Dim focusedControl As Control = Me.ActiveMdiChild.ActiveControl
        ' Mono's NumericUpDown writes its value back into any text it is given, so its edit box is emptied.
        If TypeOf focusedControl Is UpDownBase Then focusedControl = focusedControl.Controls.OfType(Of TextBox)().Single()
        focusedControl.Text = ""
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        Dim activeChild As Form = Me.ActiveMdiChild
        If activeChild Is Nothing Then Exit Sub
        Dim focusedControl As Control = activeChild.ActiveControl
        If focusedControl.Text IsNot "" Then
            Clipboard.SetDataObject(focusedControl.Text)
        End If
    End Sub

    ''' <summary>
    ''' Paste replaces the whole text of the focused control in the active child window. It does not
    ''' insert at the cursor.
    ''' </summary>
    Private Sub PasteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        Dim iData As IDataObject = Clipboard.GetDataObject()
        Dim activeChild As Form = Me.ActiveMdiChild
        If activeChild Is Nothing Then Exit Sub
        Dim focusedControl As Control = activeChild.ActiveControl
        If iData IsNot Nothing AndAlso iData.GetDataPresent(DataFormats.Text) Then
            focusedControl.Text = CType(iData.GetData(DataFormats.Text), String)
        Else
            MsgBox("Could not retrieve data off the clipboard.")
        End If
    End Sub

#End Region

#Region "View Menu Functions"
    Private Sub StatusBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusBarToolStripMenuItem.Click
        StatusStrip.Visible = StatusBarToolStripMenuItem.Checked
    End Sub
#End Region

#Region "Window Menu Functions"
    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CascadeToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TileVerticalToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TileHorizontalToolStripMenuItem.Click
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    ''' <summary>
    ''' Child windows are hidden rather than closed, so the same instances can be shown again. The
    ''' menu checkmarks that track their visibility are cleared to match.
    ''' </summary>
    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseAllToolStripMenuItem.Click

        Dim ChildForm As Form

        For Each ChildForm In Me.MdiChildren
            ChildForm.Hide()
        Next

        InstrumentControlsToolStripMenuItem.Checked = False
        UnitsAndResolutionToolStripMenuItem.Checked = False
        MonitorCommsToolStripMenuItem.Checked = False
    End Sub

#End Region

#Region "Save File"
    ''' <summary>
    ''' Overwrites lastFile in place. When no file is current, which includes after a failed load,
    ''' it falls through to Save As instead.
    ''' </summary>
    Private Sub SaveFile(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click, SaveToolStripButton.Click
        If lastFile = String.Empty Then
            mySaveAs()
        Else
            Dim index As Integer
            Dim ii As Integer
            Dim conv As Double
            Dim newfile As New StreamWriter(lastFile, False)
            newfile.WriteLine(head)
            ' Writes eleven byte rows with labels rowhead(0–10), eight tab-separated values each,
            ' in the same order OpenFile reads them back.
            For index = 0 To 10
                newfile.Write(rowhead(index))
                newfile.Write(Chr(9))
                For ii = 0 To 7
                    newfile.Write(BYTEData(ii + (index * 8)).ToString)
                    If ii < 7 Then
                        newfile.Write(Chr(9))
                    Else
                        newfile.Write(vbCrLf)
                    End If
                Next ii
            Next index
            For index = 0 To 8
                newfile.Write(rowhead(index + 11))
                newfile.Write(Chr(9))
                For ii = 0 To 7
                    ' Line breaks are trimmed from the stored time text so each row stays on one
                    ' line.
                    newfile.Write(STRINGData(ii + (index * 8) + 100).TrimEnd(vbLf).TrimEnd(vbCr))
                    If ii < 7 Then
                        newfile.Write(Chr(9))
                    Else
                        newfile.Write(vbCrLf)
                    End If
                Next ii
            Next index
            For index = 0 To 4
                newfile.Write(rowhead(index + 20))
                newfile.Write(Chr(9))
                For ii = 0 To 7
                    ' Reverses CheckWord: code 35268 gives (35268 − 32768) / 1000 = 2.5.
                    conv = (WORDData(ii + (index * 8)) - 32768) / 1000
                    newfile.Write(conv.ToString)
                    If ii < 7 Then
                        newfile.Write(Chr(9))
                    Else
                        newfile.Write(vbCrLf)
                    End If
                Next ii
            Next index
            newfile.Close()
        End If
    End Sub

    Private Sub SaveAsFile(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click
        mySaveAs()
    End Sub

    ''' <summary>
    ''' Asks for a file name, makes it the current file and window title, and writes the same
    ''' header, row labels and three array sections as SaveFile.
    ''' </summary>
    Private Sub mySaveAs()
        Dim index As Integer
        Dim ii As Integer
        Dim conv As Double
        Dim saveDialog As New SaveFileDialog()
        saveDialog.InitialDirectory = lastFile

        saveDialog.Filter = "DRADEREX files(*.draderex)|*.draderex|Text Files (*.txt)|*.txt|All Files (*.*)|*.*"

        If saveDialog.ShowDialog(Me) = DialogResult.OK Then
            Dim filenm As String = saveDialog.FileName
            ' The chosen name becomes lastFile, so later Save commands write here without asking.
            lastFile = filenm
            Me.Text = "Northwind Labs Model 3800 MultiStim -- " + lastFile
            Dim newfile As New StreamWriter(filenm, False)

            newfile.WriteLine(head)
            For index = 0 To 10
                newfile.Write(rowhead(index))
                newfile.Write(Chr(9))
                For ii = 0 To 7
                    newfile.Write(BYTEData(ii + (index * 8)).ToString)
                    If ii < 7 Then
                        newfile.Write(Chr(9))
                    Else
                        newfile.Write(vbCrLf)
                    End If
                Next ii
            Next index
            For index = 0 To 8
                newfile.Write(rowhead(index + 11))
                newfile.Write(Chr(9))
                For ii = 0 To 7
                    newfile.Write(STRINGData(ii + (index * 8) + 100).TrimEnd(vbLf).TrimEnd(vbCr))
                    If ii < 7 Then
                        newfile.Write(Chr(9))
                    Else
                        newfile.Write(vbCrLf)
                    End If
                Next ii
            Next index
            For index = 0 To 4
                newfile.Write(rowhead(index + 20))
                newfile.Write(Chr(9))
                For ii = 0 To 7
                    conv = (WORDData(ii + (index * 8)) - 32768) / 1000
                    newfile.Write(conv.ToString)
                    If ii < 7 Then
                        newfile.Write(Chr(9))
                    Else
                        newfile.Write(vbCrLf)
                    End If
                Next ii
            Next index
            newfile.Close()
        End If
        saveDialog.Reset()
        ' The save commands are enabled whether or not the dialog was accepted.
        SaveToolStripMenuItem.Enabled = True
        SaveToolStripButton.Enabled = True
        SaveAsToolStripMenuItem.Enabled = True
    End Sub
#End Region

#Region "Help Menu"
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' Centres the About box horizontally on the main window. Dividing by 2.2 rather than 2
        ' places it slightly above the vertical centre. For example, X = 100, Width = 1000 and an
        ' About box width of 400 give 100 + 500 − 200 = 400.
        Dim xx As Integer = Me.Location.X + (Me.Width / 2) - (AboutBox1.Width / 2)
        Dim yy As Integer = Me.Location.Y + (Me.Height / 2.2) - (AboutBox1.Height / 2)
        AboutBox1.StartPosition = FormStartPosition.Manual
        AboutBox1.Location = New Point(xx, yy)
        AboutBox1.Show()
        AboutBox1.BringToFront()
    End Sub
#End Region

#Region "File Menu"
    ''' <summary>
    ''' Sends the Reset command to a connected instrument. It then disables the enable/disable
    ''' controls and the flash menus and shows the link as lost; nothing happens when disconnected.
    ''' </summary>
    Private Sub mnuLCD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLCD.Click
        If (Connected) Then
            Call comm.Sendbyte(CommandList.Reset, 0)
            Enable.Enabled = False
            Disable.Enabled = False
            statUSB.ForeColor = Color.DarkRed
            statUSB.Text = "No Instrument Communication"
            mnuLoad.Enabled = False
            mnuSaveFlash.Enabled = False
        End If
    End Sub
#End Region

End Class
