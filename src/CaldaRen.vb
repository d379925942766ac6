Imports Microsoft.VisualBasic
Imports System.IO
Imports System.IO.Ports
Imports System.Media

''' <summary>
''' Module members exist once for the whole assembly, so every form reads and writes this same
''' state.
''' </summary>
Module CaldaRen
    Friend Hmmm As Boolean = False

    Friend waitcount As Integer = 0       'used to determine when the GetData "waiting" stops looping
    Friend waitnum As Integer = 1         'number of loops
    Friend commwait As Integer = 1        'seconds during "waiting" loop to wait to get the data back
    Friend endLoad As Boolean = False
    Friend myPipeTimeout As Integer = 3000

    ''' <summary>
    ''' Visual Basic bounds are upper indices, so these arrays hold 256, 256 and 200 entries from
    ''' index 0.
    ''' </summary>
    Friend BYTEData(255) As Byte          'this is the main incoming bytes arrary
    Friend WORDData(255) As Integer       'this is the main incoming words arrary
    Friend STRINGData(199) As String      'this is the main incoming strings arrary

    ''' <summary>
    ''' Holds 64 bytes, indices 0 to 63.
    ''' </summary>
    Friend FullBuffer(63) As Byte               'holder of raw bytes for a full transfer
    Friend FirstHalfBulk As Boolean = True      'are we processing the first half of a full personality load
    Friend FirstHalfDone As Boolean = False     'are we done with the first half - used in the timer, to determine what to process next
    Friend AllDone As Boolean = False
    Friend FailedBulk As Boolean = False        'flag to determine if a bulk load failed so we can try again
    ''' <summary>
    ''' Declared without bounds, this stays Nothing until assigned, so check it before indexing.
    ''' </summary>
    Friend LastCommand() As Byte                'bucket to hold the last 2 commands sent to the instrument in case of failure

    ''' <summary>
    ''' Eight entries each, indices 0 to 7.
    ''' </summary>
    Friend ResUnits(7) As Integer
    Friend ResMul(7) As Integer
    Friend ResRes(7) As Integer

    ''' <summary>
    ''' Nothing until assigned, so check it before reading.
    ''' </summary>
    Friend lastnmbox As NumericUpDown       'the last freq, amp, width, res, etc. sent to the instrument (all use numericUP)
    'command terminators

    Friend Const BYTEend As Byte = 87     'W = byte (for a single channel)
    Friend Const WORDend As Byte = 39
    Friend Const STRINGend As Byte = 71   'pulldown, checkbox, input 2 variables

    'Declare panel variables
    Friend PanelBytes(10) As Byte
    ''' <summary>
    ''' These hold 5, 9 and 3 entries; PanelBytes above holds 11.
    ''' </summary>
    Friend PanelWords(4) As Integer
    Friend PanelStrings(8) As String
    Friend PanelUnits(2) As Integer

    Friend gbOffset As Integer = 0

    Friend ReceiveDone As Boolean = False       'flag used by the loops to determine if we're done waiting
    Friend NoComms As Boolean = False           'no response from the strapped address

    Friend Task As Integer = 0                  'not used right now
    Friend gotReply As Boolean = False          'when a task has been processed and a valid reply received from the module or master general board
    Friend SetLoop As Boolean = False           'a variable used to know that there should be a loop to send data to the module or master general board
    ''' <summary>
    ''' With no initializer this starts at 0, and the three flags below start False.
    ''' </summary>
    Friend replyCount As Integer                'a variable used to keep track if there have been too many attempts to send a command
    Friend doBytes As Boolean                   'used to determine if the incoming data should be processed as bytes
    Friend doWords As Boolean                   'used to determine if the incoming data should be processed as words
    Friend doStrings As Boolean                 'used to determine if the incoming data should be processed as strings

    Friend frmCommButton As Boolean = False     'the start, stop, abort comm button on the form button was pressed 
    Friend ValidReply As Boolean = False        'a valid response was received back from the instrument
    Friend myDeviceDetected As Boolean = False  'instrument detected based on VID and PID (in myDeviceList)
    Friend Connected As Boolean = False         'device was connected at one point - not used much
    Friend opencomm As Boolean = False          'a valid open communication path was established - meaning the correct instrument is attached

    Friend lastFile As String = String.Empty    'keeps a record of the most recent file name that was loaded
    Friend lastPath As String = String.Empty    'keeps a record of where the most recently loaded file was loaded

    Friend GetLoop As Boolean = False           'a variable used to know that there should be a loop to receive data from the module or master general board
    Friend loadatadone As Boolean = False       'a variable used to determine if file has been completely processed
    Friend controlload As Boolean = False
    Friend loadprog As Boolean = False          'flag used to allow the file to be read and processed from saved file
    Friend saveprog As Boolean = False          'flag used to allow the screen to be read and saved to a file

    ''' <summary>
    ''' As a Byte this can hold port numbers from 0 to 255 only.
    ''' </summary>
    Friend myport As Byte = 0                   'communication port attached to the pc that the instrument is communicating through
    ''' <summary>
    ''' Keep this list in step with rowhead: it has one extra leading entry, so each name sits one
    ''' index later here than there.
    ''' </summary>
    Friend checkfile() As String = {"", "Status", "TriggerSource", "TrainNumber", "SIU Scaling", "Waveform Type", "ACCoupling", "SpacingChangePolarity", "OutputCombination", "GateConnection", "TimingResolution", "SyncOut", "TrainDelay", "TrainWidth", "TrainPeriod", "PulseDelay", "PulseWidth", "PulsePeriod", "PulseInterphase", "SpacingStart", "SpacingChange", "AmpOffsetValue", "AmpPositivePulse", "AmpNegativePulse", "AmpChangeValue", "AmpStartValue"}      'array to make sure that the file being restored was created by model 3800
    ''' <summary>
    ''' The leading tab leaves the first cell blank above the row names, followed by eight channel
    ''' columns.
    ''' </summary>
    Friend head As String = vbTab & "ch1" & vbTab & "ch2" & vbTab & "ch3" & vbTab & "ch4" & vbTab & "ch5" & vbTab & "ch6" & vbTab & "ch7" & vbTab & "ch8"               'array help for saving file to csv from the gridviewer on the frmdata screen
    ''' <summary>
    ''' Twenty-five row names; adding or reordering one here also needs the same change in
    ''' checkfile.
    ''' </summary>
    Friend rowhead() As String = {"Status", "TriggerSource", "TrainNumber", "SIU Scaling", "Waveform Type", "ACCoupling", "SpacingChangePolarity", "OutputCombination", "GateConnection", "TimingResolution", "SyncOut", "TrainDelay", "TrainWidth", "TrainPeriod", "PulseDelay", "PulseWidth", "PulsePeriod", "PulseInterphase", "SpacingStart", "SpacingChange", "AmpOffsetValue", "AmpPositivePulse", "AmpNegativePulse", "AmpChangeValue", "AmpStartValue"}                            'array help for saving file to mdf from the gridviewer on the frmdata screen    
End Module
