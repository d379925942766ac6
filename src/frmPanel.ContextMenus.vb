' Handles the context menus and clicks on an eight-channel panel form whose channel panels are
' named "Panel1" to "Panel8". Each menu handler finds the clicked field through the menu's Owner
' and SourceControl, then picks the channel from the name of the field's parent panel. The
' step-size items set the Increment of the focused NumericUpDown from that channel's unit and
' resolution choices. Copy takes a channel's slice of the shared BYTEData, STRINGData and WORDData
' arrays into the PanelBytes, PanelStrings, PanelWords and PanelUnits buffers and puts a text copy
' on the clipboard. Paste writes those buffers back into one channel, the highlighted channels or
' all eight, sending each value through comm between turnOff and turnOn, so a copy must come
' first. A panel counts as highlighted only through its BackColor being ControlDark, which the
' highlight toggle and the highlighted paste both read.
Partial Public Class frmPanel
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Pastes clipboard text into the Text of the field the menu was opened on. Only text content
    ''' counts, so an empty clipboard or one holding only other formats shows the message box and
    ''' leaves the field unchanged.
    ''' </summary>
    Private Sub PasteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
           Handles PasteToolStripMenuItem.Click

        Dim menu As ContextMenuStrip
        Dim the_clipboard As IDataObject
        the_clipboard = Clipboard.GetDataObject()

        Dim TheControl As Control

        ' The sender is the clicked item, and its Owner is the ContextMenuStrip whose
        ' SourceControl records which field was right-clicked.
        Dim menuitem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

        menu = CType(menuitem.Owner, ContextMenuStrip)

        TheControl = FieldOf(menu)

        If the_clipboard IsNot Nothing AndAlso the_clipboard.GetDataPresent(DataFormats.Text) Then
            TheControl.Text = CStr(the_clipboard.GetData(DataFormats.Text))
        Else
            MsgBox("Could not retrieve data off the clipboard.")
        End If
    End Sub

    ''' <summary>
    ''' The field a field menu was opened on. Mono opens it from the field's spinner, a part of
    ''' the NumericUpDown, and the NumericUpDown is returned then.
    ''' </summary>
    Private Function FieldOf(ByVal menu As ContextMenuStrip) As Control
        ' SourceControl is the control the menu opened on, and its Parent is checked first so the
        ' spinner part is never returned on its own.
        If TypeOf menu.SourceControl.Parent Is NumericUpDown Then Return menu.SourceControl.Parent
        Return menu.SourceControl
    End Function

    ''' <summary>
    ''' Returns the index selected in the channel's resolution box on frmUnitsRes, with the channel
    ''' taken from the parent panel's name. A parent outside Panel1 to Panel8 gives 999, and a box
    ''' with nothing selected gives -1 as ComboBox.SelectedIndex does.
    ''' </summary>
    Friend Function GetResolution(ByVal TheControl As Control) As Integer
        Dim panelName As String
        panelName = TheControl.Parent.Name
        Select Case panelName
            Case "Panel1"
                GetResolution = frmUnitsRes.CbCh1Res.SelectedIndex
            Case "Panel2"
                GetResolution = frmUnitsRes.CbCh2Res.SelectedIndex
            Case "Panel3"
                GetResolution = frmUnitsRes.CbCh3Res.SelectedIndex
            Case "Panel4"
                GetResolution = frmUnitsRes.CbCh4Res.SelectedIndex
            Case "Panel5"
                GetResolution = frmUnitsRes.CbCh5Res.SelectedIndex
            Case "Panel6"
                GetResolution = frmUnitsRes.CbCh6Res.SelectedIndex
            Case "Panel7"
                GetResolution = frmUnitsRes.CbCh7Res.SelectedIndex
            Case "Panel8"
                GetResolution = frmUnitsRes.CbCh8Res.SelectedIndex
            Case Else
                GetResolution = 999
        End Select

    End Function
    ''' <summary>
    ''' Works like GetResolution, but reads the channel's units box on frmUnitsRes. It also returns
    ''' 999 for any other parent.
    ''' </summary>
    Friend Function GetUnits(ByVal TheControl As Control) As Integer
        Dim panelName As String
        panelName = TheControl.Parent.Name
        Select Case panelName
            Case "Panel1"
                GetUnits = frmUnitsRes.cbUnitsCh1.SelectedIndex
            Case "Panel2"
                GetUnits = frmUnitsRes.cbUnitsCh2.SelectedIndex
            Case "Panel3"
                GetUnits = frmUnitsRes.cbUnitsCh3.SelectedIndex
            Case "Panel4"
                GetUnits = frmUnitsRes.cbUnitsCh4.SelectedIndex
            Case "Panel5"
                GetUnits = frmUnitsRes.cbUnitsCh5.SelectedIndex
            Case "Panel6"
                GetUnits = frmUnitsRes.cbUnitsCh6.SelectedIndex
            Case "Panel7"
                GetUnits = frmUnitsRes.cbUnitsCh7.SelectedIndex
            Case "Panel8"
                GetUnits = frmUnitsRes.cbUnitsCh8.SelectedIndex
            Case Else
                GetUnits = 999
        End Select

    End Function

    ''' <summary>
    ''' The Inc handlers differ only in the gain they pass to ChangeTimeScaling: 1, 10, 100, 1000 or
    ''' 10000.
    ''' </summary>
    Private Sub Inc1ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles Inc1ToolStripMenuItem.Click
        Dim menu As ContextMenuStrip
        Dim TheControl As Control
        Dim menuitem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

        menu = CType(menuitem.Owner, ContextMenuStrip)

        TheControl = FieldOf(menu)
        ' ChangeTimeScaling acts on Me.ActiveControl rather than on TheControl, so focusing the
        ' field first is what makes the right NumericUpDown get the new step.
        TheControl.Focus()
        ChangeTimeScaling(1, TheControl)

    End Sub

    Private Sub Inc10ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles Inc10ToolStripMenuItem.Click
        Dim menu As ContextMenuStrip
        Dim TheControl As Control
        Dim menuitem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

        menu = CType(menuitem.Owner, ContextMenuStrip)

        TheControl = FieldOf(menu)
        TheControl.Focus()
        ChangeTimeScaling(10, TheControl)
    End Sub
    Private Sub Inc100ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
           Handles Inc100ToolStripMenuItem.Click
        Dim menu As ContextMenuStrip
        Dim TheControl As Control
        Dim menuitem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

        menu = CType(menuitem.Owner, ContextMenuStrip)

        TheControl = FieldOf(menu)
        TheControl.Focus()
        ChangeTimeScaling(100, TheControl)

    End Sub

    Private Sub Inc1000ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles Inc1000ToolStripMenuItem.Click
        Dim menu As ContextMenuStrip
        Dim TheControl As Control
        Dim menuitem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

        menu = CType(menuitem.Owner, ContextMenuStrip)

        TheControl = FieldOf(menu)
        TheControl.Focus()
        ChangeTimeScaling(1000, TheControl)
    End Sub
    Private Sub Inc10000ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles Inc10000ToolStripMenuItem.Click
        Dim menu As ContextMenuStrip
        Dim TheControl As Control
        Dim menuitem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

        menu = CType(menuitem.Owner, ContextMenuStrip)

        TheControl = FieldOf(menu)
        TheControl.Focus()
        ChangeTimeScaling(10000, TheControl)
    End Sub

    ''' <summary>
    ''' Sets the step of the focused NumericUpDown to incr(units index) * gain * power(resolution
    ''' index), both indexes read from the channel's boxes on frmUnitsRes. For a Panel3 field with
    ''' gain 100, the step is 100 times the product of the entries picked by cbUnitsCh3 and
    ''' CbCh3Res. A parent name outside Panel1 to Panel8 matches no case and leaves the step
    ''' unchanged.
    ''' </summary>
    Private Sub ChangeTimeScaling(ByVal gain As Integer, ByVal TheControl As Control)
        Dim panelName As String
        panelName = TheControl.Parent.Name
        Select Case panelName
            Case "Panel1"
                ' DirectCast needs the active control to be a NumericUpDown, which the caller's
                ' Focus on the field returned by FieldOf provides.
                DirectCast(Me.ActiveControl, NumericUpDown).Increment _
                = incr(frmUnitsRes.cbUnitsCh1.SelectedIndex) * gain * power(frmUnitsRes.CbCh1Res.SelectedIndex)
            Case "Panel2"
                DirectCast(Me.ActiveControl, NumericUpDown).Increment _
                = incr(frmUnitsRes.cbUnitsCh2.SelectedIndex) * gain * power(frmUnitsRes.CbCh2Res.SelectedIndex)
            Case "Panel3"
                DirectCast(Me.ActiveControl, NumericUpDown).Increment _
                = incr(frmUnitsRes.cbUnitsCh3.SelectedIndex) * gain * power(frmUnitsRes.CbCh3Res.SelectedIndex)
            Case "Panel4"
                DirectCast(Me.ActiveControl, NumericUpDown).Increment _
                = incr(frmUnitsRes.cbUnitsCh4.SelectedIndex) * gain * power(frmUnitsRes.CbCh4Res.SelectedIndex)
            Case "Panel5"
                DirectCast(Me.ActiveControl, NumericUpDown).Increment _
                = incr(frmUnitsRes.cbUnitsCh5.SelectedIndex) * gain * power(frmUnitsRes.CbCh5Res.SelectedIndex)
            Case "Panel6"
                DirectCast(Me.ActiveControl, NumericUpDown).Increment _
                = incr(frmUnitsRes.cbUnitsCh6.SelectedIndex) * gain * power(frmUnitsRes.CbCh6Res.SelectedIndex)
            Case "Panel7"
                DirectCast(Me.ActiveControl, NumericUpDown).Increment _
                = incr(frmUnitsRes.cbUnitsCh7.SelectedIndex) * gain * power(frmUnitsRes.CbCh7Res.SelectedIndex)
            Case "Panel8"
                DirectCast(Me.ActiveControl, NumericUpDown).Increment _
                = incr(frmUnitsRes.cbUnitsCh8.SelectedIndex) * gain * power(frmUnitsRes.CbCh8Res.SelectedIndex)
        End Select

    End Sub

    ''' <summary>
    ''' The volt-step handlers pass gains of 1, 10, 100 and 1000 to ChangeVoltScaling, and like the
    ''' time handlers they focus the field first.
    ''' </summary>
    Private Sub IncmVToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles IncmVToolStripMenuItem.Click
        Dim menu As ContextMenuStrip
        Dim TheControl As Control
        Dim menuitem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

        menu = CType(menuitem.Owner, ContextMenuStrip)

        TheControl = FieldOf(menu)
        TheControl.Focus()
        ChangeVoltScaling(1, TheControl)
    End Sub

    Private Sub Inc10mVToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
         Handles Inc10mVToolStripMenuItem.Click
        Dim menu As ContextMenuStrip
        Dim TheControl As Control
        Dim menuitem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

        menu = CType(menuitem.Owner, ContextMenuStrip)

        TheControl = FieldOf(menu)
        TheControl.Focus()
        ChangeVoltScaling(10, TheControl)
    End Sub
    Private Sub Inc100mVToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles Inc100mVToolStripMenuItem.Click
        Dim menu As ContextMenuStrip
        Dim TheControl As Control
        Dim menuitem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

        menu = CType(menuitem.Owner, ContextMenuStrip)

        TheControl = FieldOf(menu)
        TheControl.Focus()
        ChangeVoltScaling(100, TheControl)

    End Sub

    Private Sub Inc1VToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles Inc1VToolStripMenuItem.Click
        Dim menu As ContextMenuStrip
        Dim TheControl As Control
        Dim menuitem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

        menu = CType(menuitem.Owner, ContextMenuStrip)

        TheControl = FieldOf(menu)
        TheControl.Focus()
        ChangeVoltScaling(1000, TheControl)

    End Sub
    ''' <summary>
    ''' Sets the focused NumericUpDown's step to vi(index of the channel's volt-units box) * gain.
    ''' Unlike ChangeTimeScaling, the units box here is on this form, and no resolution factor is
    ''' applied.
    ''' </summary>
    Private Sub ChangeVoltScaling(ByVal gain As Integer, ByVal TheControl As Control)
        Dim panelName As String
        panelName = TheControl.Parent.Name
        Select Case panelName
            Case "Panel1"
                DirectCast(Me.ActiveControl, NumericUpDown).Increment = vi(cbVUnitsCh1.SelectedIndex) * gain
            Case "Panel2"
                DirectCast(Me.ActiveControl, NumericUpDown).Increment = vi(cbVUnitsCh2.SelectedIndex) * gain
            Case "Panel3"
                DirectCast(Me.ActiveControl, NumericUpDown).Increment = vi(cbVUnitsCh3.SelectedIndex) * gain
            Case "Panel4"
                DirectCast(Me.ActiveControl, NumericUpDown).Increment = vi(cbVUnitsCh4.SelectedIndex) * gain
            Case "Panel5"
                DirectCast(Me.ActiveControl, NumericUpDown).Increment = vi(cbVUnitsCh5.SelectedIndex) * gain
            Case "Panel6"
                DirectCast(Me.ActiveControl, NumericUpDown).Increment = vi(cbVUnitsCh6.SelectedIndex) * gain
            Case "Panel7"
                DirectCast(Me.ActiveControl, NumericUpDown).Increment = vi(cbVUnitsCh7.SelectedIndex) * gain
            Case "Panel8"
                DirectCast(Me.ActiveControl, NumericUpDown).Increment = vi(cbVUnitsCh8.SelectedIndex) * gain
        End Select
    End Sub

    ''' <summary>
    ''' A click on any channel number label toggles the highlight of the panel holding that label.
    ''' </summary>
    Private Sub LblNumber_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles lbChCh1.Click, lbChCh2.Click, lbChCh3.Click, lbChCh4.Click, lbChCh5.Click, lbChCh6.Click, lbChCh7.Click, lbChCh8.Click
        Dim ctrl As Label = DirectCast(sender, Label)
        HighlightPanel(ctrl.Parent)
    End Sub

    ''' <summary>
    ''' Toggles a panel between highlighted (ControlDark background) and normal (Control
    ''' background), and keeps frmMain's copy and paste channel items in step. The paste item is
    ''' enabled only when the panel menu's PasteChannel item is enabled, which CopyChannel_Click
    ''' does once a channel has been copied.
    ''' </summary>
    Private Sub HighlightPanel(ByVal theControl As Control)
        Dim ctl As Object
        If theControl.BackColor = System.Drawing.SystemColors.Control Then
            theControl.BackColor = System.Drawing.SystemColors.ControlDark
            theControl.ForeColor = System.Drawing.SystemColors.ControlLightLight
            ' Only checked boxes are recoloured, because FlatAppearance.CheckedBackColor only
            ' shows while a box is checked, and without this it would keep the old panel colour.
            For Each ctl In theControl.Controls
                If TypeOf ctl Is CheckBox Then
                    Dim ctrl As CheckBox = DirectCast(ctl, CheckBox)
                    If ctrl.Checked Then
                        ctrl.FlatAppearance.CheckedBackColor = System.Drawing.SystemColors.ControlDark
                    End If
                End If
            Next
            ' Highlighting any panel is enough to allow copying from the main menu.
            frmMain.MnuCopyChan.Enabled = True

            If PasteChannel.Enabled Then
                frmMain.MnuPasteChan.Enabled = True
            End If
        Else
            theControl.BackColor = System.Drawing.SystemColors.Control
            theControl.ForeColor = System.Drawing.SystemColors.ControlText
            For Each ctl In theControl.Controls
                If TypeOf ctl Is CheckBox Then
                    Dim ctrl As CheckBox = DirectCast(ctl, CheckBox)
                    If ctrl.Checked Then
                        ctrl.FlatAppearance.CheckedBackColor = System.Drawing.SystemColors.Control
                    End If
                End If
            Next
            ' Both items are switched off first, then switched on again by the loop below if a
            ' dark panel remains.
            frmMain.MnuCopyChan.Enabled = False
            frmMain.MnuPasteChan.Enabled = False
            ' After un-highlighting, the main Copy and Paste items are enabled again only if some
            ' panel is still highlighted.
            For Each pnl As Panel In Me.Controls
                If pnl.BackColor = System.Drawing.SystemColors.ControlDark Then

                    frmMain.MnuCopyChan.Enabled = True
                    If PasteChannel.Enabled Then
                        frmMain.MnuPasteChan.Enabled = True
                    End If
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Copies the channel under the menu into the paste buffers and the clipboard, then enables
    ''' every paste command. If the menu was opened on a field, which has no children, the channel
    ''' comes from the last character of the parent panel's name. If it was opened on the panel
    ''' itself, the channel comes from the panel's own name. For example, a field in "Panel3" gives
    ''' 3, so only single-digit channel numbers work.
    ''' </summary>
    Private Sub CopyChannel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CopyChannel.Click
        Dim channel_num As Integer
        Dim menu As ContextMenuStrip
        Dim TheControl As Control

        Dim menuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

        menu = CType(menuItem.Owner, ContextMenuStrip)

        TheControl = menu.SourceControl
        If TheControl.HasChildren = False Then

            channel_num = Convert.ToInt32(Strings.Right(TheControl.Parent.Name, 1))
        Else

            channel_num = Convert.ToInt32(Strings.Right(TheControl.Name, 1))
        End If
        CopyPanelData(channel_num)
        PasteChannel.Enabled = True
        PasteAll.Enabled = True
        frmMain.MnuPasteAllChan.Enabled = True

        ' The main paste item follows the main copy item, which HighlightPanel enables only while
        ' a panel is highlighted.
        If frmMain.MnuCopyChan.Enabled = True Then
            frmMain.MnuPasteChan.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Reads channel ch_num (1 to 8) into the Panel buffers that PasteItems reads, and builds 25
    ''' lines of clipboard text: 11 bytes, 9 strings and 5 word values. The arrays hold the eight
    ''' channels interleaved, so item i of a channel sits at i * 8 plus the channel offset.
    ''' </summary>
    Friend Sub CopyPanelData(ByVal ch_num As Integer)
        Dim clipstring As String = ""
        Dim i As Integer
        Clipboard.Clear()
        'Create clip board data
        clipstring = ""
        'Bytes

        For i = 0 To 10 Step 1
            ' For channel 3, i = 0 to 10 reads BYTEData(2), BYTEData(10) and so on up to
            ' BYTEData(82).
            PanelBytes(i) = BYTEData(i * 8 + ch_num - 1)
            clipstring = clipstring & BYTEData(i * 8 + ch_num - 1).ToString & vbNewLine
        Next

        'Strings
        For i = 0 To 8 Step 1

            ' Strings start 100 slots in, so channel 3 reads STRINGData(102), STRINGData(110) and
            ' so on up to STRINGData(166).
            PanelStrings(i) = STRINGData(i * 8 + ch_num + 99)
            clipstring = clipstring & STRINGData(i * 8 + ch_num + 99) & vbNewLine
        Next
        'Words
        For i = 0 To 4 Step 1
            Dim TheValue As Double
            PanelWords(i) = WORDData(i * 8 + ch_num - 1)
            ' Only the clipboard text gets the converted value. A stored word of 33768 is written
            ' as 1, and 32768 is written as 0. PanelWords keeps the raw word.
            TheValue = (WORDData(i * 8 + ch_num - 1) - 32768) / 1000
            clipstring = clipstring & TheValue.ToString & vbNewLine
        Next
        'Units Etc
        PanelUnits(0) = ResUnits(ch_num - 1)
        ' The three unit settings are buffered but are not put on the clipboard.
        PanelUnits(1) = ResRes(ch_num - 1)
        PanelUnits(2) = ResMul(ch_num - 1)

        ' copy = False means the text is not kept after the application exits. The call retries
        ' the clipboard 3 times, 10 ms apart, if another process holds it.
        Clipboard.SetDataObject(clipstring, False, 3, 10)
    End Sub

  
    ''' <summary>
    ''' Pastes the buffered channel into the channel under the menu. The channel is found the same
    ''' way as in CopyChannel_Click.
    ''' </summary>
    Private Sub PasteChannel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasteChannel.Click
        Dim channel_num As Integer
        Dim menu As ContextMenuStrip
        Dim TheControl As Control

        Dim menuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

        menu = CType(menuItem.Owner, ContextMenuStrip)

        TheControl = menu.SourceControl
        If TheControl.HasChildren = False Then

            channel_num = Convert.ToInt32(Strings.Right(TheControl.Parent.Name, 1))
        Else

            channel_num = Convert.ToInt32(Strings.Right(TheControl.Name, 1))
        End If

        PasteItems(channel_num)

    End Sub

    ''' <summary>
    ''' Sends 0 to the address held in the channel's status checkbox Tag, whatever the box's state.
    ''' A channel number outside 1 to 8 sends nothing.
    ''' </summary>
    Friend Sub turnOff(ByVal ch As Integer)
        Select Case ch
            Case 1
                comm.Sendbyte(ckCh1Stat.Tag, 0)
            Case 2
                comm.Sendbyte(ckCh2Stat.Tag, 0)
            Case 3
                comm.Sendbyte(ckCh3Stat.Tag, 0)
            Case 4
                comm.Sendbyte(ckCh4Stat.Tag, 0)
            Case 5
                comm.Sendbyte(ckCh5Stat.Tag, 0)
            Case 6
                comm.Sendbyte(ckCh6Stat.Tag, 0)
            Case 7
                comm.Sendbyte(ckCh7Stat.Tag, 0)
            Case 8
                comm.Sendbyte(ckCh8Stat.Tag, 0)
        End Select
    End Sub

    ''' <summary>
    ''' Sends 1 to the status address only when the channel's status box is checked, so pasting
    ''' never switches on a channel the user had switched off.
    ''' </summary>
    Friend Sub turnOn(ByVal ch As Integer)
        Select Case ch
            Case 1
                If ckCh1Stat.Checked = True Then

                    comm.Sendbyte(ckCh1Stat.Tag, 1)
                End If
            Case 2
                If ckCh2Stat.Checked = True Then
                    comm.Sendbyte(ckCh2Stat.Tag, 1)
                End If
            Case 3
                If ckCh3Stat.Checked = True Then
                    comm.Sendbyte(ckCh3Stat.Tag, 1)
                End If
            Case 4
                If ckCh4Stat.Checked = True Then
                    comm.Sendbyte(ckCh4Stat.Tag, 1)
                End If
            Case 5
                If ckCh5Stat.Checked = True Then
                    comm.Sendbyte(ckCh5Stat.Tag, 1)
                End If
            Case 6
                If ckCh6Stat.Checked = True Then
                    comm.Sendbyte(ckCh6Stat.Tag, 1)
                End If
            Case 7
                If ckCh7Stat.Checked = True Then
                    comm.Sendbyte(ckCh7Stat.Tag, 1)
                End If
            Case 8
                If ckCh8Stat.Checked = True Then
                    comm.Sendbyte(ckCh8Stat.Tag, 1)
                End If
        End Select
    End Sub

 
    ''' <summary>
    ''' Writes the buffered channel into channel ch_num and sends every byte, string and word
    ''' through comm at the same interleaved indexes CopyPanelData used. The channel is switched off
    ''' before the writes and switched back on after both forms reload, so no output runs on a
    ''' half-written setup.
    ''' </summary>
    Friend Sub PasteItems(ByVal ch_num As Integer)
        Dim i As Integer
        Dim index As Integer

        turnOff(ch_num)

        For i = 1 To 10 Step 1

            ' For channel 5 and i = 1, the index is 12, the same slot CopyPanelData read for i =
            ' 1.
            index = i * 8 + ch_num - 1
            BYTEData(index) = PanelBytes(i)
            comm.Sendbyte(index, BYTEData(index))
        Next
        For i = 0 To 8 Step 1
            index = i * 8 + ch_num + 99
            STRINGData(index) = PanelStrings(i)
            comm.SendString(index, STRINGData(index))
        Next
        For i = 0 To 4 Step 1
            index = i * 8 + ch_num - 1
            WORDData(index) = PanelWords(i)
            comm.SendWord(index, WORDData(index))
        Next

        'Units Etc
        BYTEData(ch_num - 1) = PanelBytes(0)
        ResUnits(ch_num - 1) = PanelUnits(0)
        ResMul(ch_num - 1) = PanelUnits(2)

        ResRes(ch_num - 1) = PanelUnits(1)

        ' frmUnitsRes reloads first so that its unit and resolution boxes hold the pasted settings
        ' before this form redraws.
        frmUnitsRes.LoadForm()

        LoadForm()

        turnOn(ch_num)
    End Sub

    Private Sub PasteHighlighted_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        PasteHighlightedPanels()
    End Sub
    ''' <summary>
    ''' Pastes the buffer into every panel on this form whose background is ControlDark, that is,
    ''' every highlighted panel. frmMain stays disabled while the progress bar is shown.
    ''' </summary>
    Friend Sub PasteHighlightedPanels()
        Dim ctrl As Panel
        Dim channel_num As Integer

        frmMain.Enabled = False
        'Paste to Highlighted Channels
        frmProgressBar.StartPosition = FormStartPosition.CenterParent
        frmProgressBar.Text = "Pasting..."
        frmProgressBar.Show()
        frmProgressBar.TopMost = True
        frmProgressBar.TopLevel = True
        frmProgressBar.Focus()
        frmProgressBar.BringToFront()
        frmProgressBar.pbLoad.Value = 0
        For Each ctrl In Me.Controls

            If ctrl.BackColor = System.Drawing.SystemColors.ControlDark Then
                ' The channel number is the last character of the panel name, as in
                ' CopyChannel_Click.
                channel_num = Convert.ToInt32(Strings.Right(ctrl.Name, 1))
                PasteItems(channel_num)

            End If

            ' The bar advances by 12 for each control visited, highlighted or not, so eight panels
            ' end at 96.
            frmProgressBar.pbLoad.Value += 12
        Next
        frmProgressBar.Close()
        frmMain.Enabled = True

    End Sub

    Private Sub PasteAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PasteAll.Click
        'Paste all panels to here
        PasteAllPanels()
    End Sub
    ''' <summary>
    ''' Pastes the same buffered channel into channels 1 to 8 in turn, including the one it was
    ''' copied from. The progress bar reads i * 10 after each channel, ending at 80.
    ''' </summary>
    Friend Sub PasteAllPanels()
        'Paste all panels to here
        Dim i As Integer
  
        frmMain.Enabled = False
        frmProgressBar.Text = "Pasting..."
        frmProgressBar.StartPosition = FormStartPosition.CenterParent
        frmProgressBar.Show()
        frmProgressBar.TopMost = True
        frmProgressBar.TopLevel = True
        frmProgressBar.Focus()
        frmProgressBar.BringToFront()
        frmProgressBar.pbLoad.Value = 0
        For i = 1 To 8 Step 1

            PasteItems(i)

            frmProgressBar.pbLoad.Value = (i * 10)

        Next
        frmProgressBar.Close()
        frmMain.Enabled = True
    End Sub

 
    ''' <summary>
    ''' A mouse release on any of the channel time fields passes that field to Update_TimeCalc.
    ''' </summary>
    Private Sub Time_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles NumCh1PI.MouseUp, NumCh2PI.MouseUp, NumCh3PI.MouseUp, _
        NumCh4PI.MouseUp, NumCh5PI.MouseUp, NumCh6PI.MouseUp, NumCh7PI.MouseUp, _
        NumCh8PI.MouseUp, NumCh1ScS.MouseUp, NumCh2ScS.MouseUp, NumCh3ScS.MouseUp, _
        NumCh4ScS.MouseUp, NumCh5ScS.MouseUp, NumCh6ScS.MouseUp, NumCh7ScS.MouseUp, _
        NumCh8ScS.MouseUp, NumCh1ScC.MouseUp, NumCh2ScC.MouseUp, NumCh3ScC.MouseUp, _
        NumCh4ScC.MouseUp, NumCh5ScC.MouseUp, NumCh6ScC.MouseUp, NumCh7ScC.MouseUp, _
        NumCh8ScC.MouseUp, NumCh1PP.MouseUp, NumCh2PP.MouseUp, NumCh3PP.MouseUp, _
        NumCh4PP.MouseUp, NumCh5PP.MouseUp, NumCh6PP.MouseUp, NumCh7PP.MouseUp, _
        NumCh8PP.MouseUp, NumCh1PW.MouseUp, NumCh2PW.MouseUp, NumCh3PW.MouseUp, _
        NumCh4PW.MouseUp, NumCh5PW.MouseUp, NumCh6PW.MouseUp, NumCh7PW.MouseUp, _
        NumCh8PW.MouseUp, NumCh1PD.MouseUp, NumCh2PD.MouseUp, NumCh3PD.MouseUp, _
        NumCh4PD.MouseUp, NumCh5PD.MouseUp, NumCh6PD.MouseUp, NumCh7PD.MouseUp, _
        NumCh8PD.MouseUp, NumCh1TP.MouseUp, NumCh2TP.MouseUp, NumCh3TP.MouseUp, _
        NumCh4TP.MouseUp, NumCh5TP.MouseUp, NumCh6TP.MouseUp, NumCh7TP.MouseUp, _
        NumCh8TP.MouseUp, NumCh1TW.MouseUp, NumCh2TW.MouseUp, NumCh3TW.MouseUp, _
        NumCh4TW.MouseUp, NumCh5TW.MouseUp, NumCh6TW.MouseUp, NumCh7TW.MouseUp, _
        NumCh8TW.MouseUp, NumCh1TD.MouseUp, NumCh2TD.MouseUp, NumCh3TD.MouseUp, _
        NumCh4TD.MouseUp, NumCh5TD.MouseUp, NumCh6TD.MouseUp, NumCh7TD.MouseUp, _
        NumCh8TD.MouseUp
        Update_TimeCalc(sender)
    End Sub

    ''' <summary>
    ''' A tick on any output box sets or clears that box's own bit in its channel's output byte
    ''' and sends the byte.
    ''' </summary>
    Private Sub Output_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles Ch1O1.CheckedChanged, Ch1O2.CheckedChanged, Ch1O3.CheckedChanged, Ch1O4.CheckedChanged, _
        Ch1O5.CheckedChanged, Ch1O6.CheckedChanged, Ch1O7.CheckedChanged, Ch1O8.CheckedChanged, _
        Ch2O1.CheckedChanged, Ch2O2.CheckedChanged, Ch2O3.CheckedChanged, Ch2O4.CheckedChanged, _
        Ch2O5.CheckedChanged, Ch2O6.CheckedChanged, Ch2O7.CheckedChanged, Ch2O8.CheckedChanged, _
        Ch3O1.CheckedChanged, Ch3O2.CheckedChanged, Ch3O3.CheckedChanged, Ch3O4.CheckedChanged, _
        Ch3O5.CheckedChanged, Ch3O6.CheckedChanged, Ch3O7.CheckedChanged, Ch3O8.CheckedChanged, _
        Ch4O1.CheckedChanged, Ch4O2.CheckedChanged, Ch4O3.CheckedChanged, Ch4O4.CheckedChanged, _
        Ch4O5.CheckedChanged, Ch4O6.CheckedChanged, Ch4O7.CheckedChanged, Ch4O8.CheckedChanged, _
        Ch5O1.CheckedChanged, Ch5O2.CheckedChanged, Ch5O3.CheckedChanged, Ch5O4.CheckedChanged, _
        Ch5O5.CheckedChanged, Ch5O6.CheckedChanged, Ch5O7.CheckedChanged, Ch5O8.CheckedChanged, _
        Ch6O1.CheckedChanged, Ch6O2.CheckedChanged, Ch6O3.CheckedChanged, Ch6O4.CheckedChanged, _
        Ch6O5.CheckedChanged, Ch6O6.CheckedChanged, Ch6O7.CheckedChanged, Ch6O8.CheckedChanged, _
        Ch7O1.CheckedChanged, Ch7O2.CheckedChanged, Ch7O3.CheckedChanged, Ch7O4.CheckedChanged, _
        Ch7O5.CheckedChanged, Ch7O6.CheckedChanged, Ch7O7.CheckedChanged, Ch7O8.CheckedChanged, _
        Ch8O1.CheckedChanged, Ch8O2.CheckedChanged, Ch8O3.CheckedChanged, Ch8O4.CheckedChanged, _
        Ch8O5.CheckedChanged, Ch8O6.CheckedChanged, Ch8O7.CheckedChanged, Ch8O8.CheckedChanged
        Dim ctrl As CheckBox = DirectCast(sender, CheckBox)
        ' The box is named "Ch<n>O<I>": channel n (1 to 8) keeps its output byte at BYTEData(55 +
        ' n), and I is the bit as ExamineBit numbers it (1 = least significant), so Ch3O2 is bit
        ' value 2 of BYTEData(58). Only this box's bit changes, so LoadForm setting the boxes one
        ' by one from the byte leaves the byte as it was.
        Dim pos As Integer = 55 + Convert.ToInt32(Strings.Mid(ctrl.Name, 3, 1))
        ' For Ch3O4 the mask is 2 ^ (4 - 1) = 8.
        Dim mask As Integer = Convert.ToInt32(Math.Pow(2, Convert.ToInt32(Strings.Right(ctrl.Name, 1)) - 1))
        If ctrl.Checked Then
            ' Or sets the bit and And Not clears it, so the box's other seven bits stay as they
            ' were. CByte narrows the Integer result back to a byte.
            BYTEData(pos) = CByte(BYTEData(pos) Or mask)
        Else
            BYTEData(pos) = CByte(BYTEData(pos) And Not mask)
        End If
        ' The whole output byte is sent on every tick change, including the changes LoadForm makes
        ' while redrawing the boxes.
        comm.Sendbyte(pos, BYTEData(pos))
    End Sub


End Class
