' Fills the shared CaldaRen byte, word and string tables with a fixed preset chosen by a program
' number, so whatever reads those tables afterwards finds eight slots already set up. LoadData is
' the only member. A Select Case on the program number picks one branch. Every branch runs the
' same eight-pass loop and writes slot q at a base offset plus q. Several ranges of program
' numbers look up their varying values in small local tables by subtracting the first number of
' the range. A number that no branch covers shows a message box and leaves the tables as they
' were.
Option Strict Off
Option Explicit On
''' <summary>
''' Holds only the preset loader. The presets themselves are written into the shared CaldaRen
''' tables; the class keeps no state of its own.
''' </summary>
Public Class Instrument
    ''' <summary>
    ''' Writes one preset into the CaldaRen tables and returns nothing, so the caller reads the
    ''' result from CaldaRen afterwards. Every branch uses one layout: BYTEData in blocks of eight
    ''' at offsets 0 to 88, WORDData in five blocks at 0 to 32, and STRINGData in nine blocks at 100
    ''' to 164. Each branch writes all of these blocks except BYTEData 88 to 95. Only program 0 sets
    ''' that block, so every other preset leaves whatever an earlier call or other code put there.
    ''' </summary>
    Friend Shared Sub LoadData(ByVal program As Short)
        ' Slot counter for the For loops, used as the position within every block of eight. Slot 3
        ' therefore lands at BYTEData 3, 11, 19 … 83, WORDData 3 to 35 and STRINGData 103 to 167.
        Dim q As Short
        ' Sixteen entries, read at program minus the first number of the 10 to 25, 26 to 41, 42 to
        ' 57, 58 to 73, 74 to 89 and 90 to 105 ranges. Each of those ranges also spans sixteen
        ' numbers, so the index runs 0 to 15; program 12 reads index 2, "0.004". Widening one of
        ' those ranges without lengthening this array would raise an IndexOutOfRangeException. All
        ' the lookup arrays are local, so they are built again on every call.
        Dim BuildRange1 As String() = New String() {"0.002", "0.003", "0.004", "0.005", "0.006", "0.007", "0.008", "0.009", "0.010", "0.1", "1", "10", "100", "1000", "10000", "100000"}
        ' Read with the same index as BuildRange1. From index 8 on, each entry is exactly half of
        ' the BuildRange1 entry (0.010 against 0.005, 100000 against 50000). The first eight
        ' entries run 0.001 to 0.004 in pairs. Program 30, in the 26 to 41 range, reads index 4
        ' and gets "0.003" here against "0.006" in BuildRange1.
        Dim BuildQrange1 As String() = New String() {"0.001", "0.001", "0.002", "0.002", "0.003", "0.003", "0.004", "0.004", "0.005", "0.05", "0.5", "5", "50", "500", "5000", "50000"}
        ' Each entry is twice the BuildRange1 entry at the same index; index 9 is 0.2 against 0.1.
        ' Only the 42 to 57 and 58 to 73 ranges read it.
        Dim BuildRange2 As String() = New String() {"0.004", "0.006", "0.008", "0.010", "0.012", "0.014", "0.016", "0.018", "0.020", "0.2", "2", "20", "200", "2000", "20000", "200000"}
        ' Holds 1000 at indexes 0 to 13, then 20000 and 200000. The 74 to 89 and 90 to 105 ranges
        ' read it, so only the last two programs of each range (88, 89 and 104, 105) get a
        ' different value from the rest.
        Dim BuildRange3 As String() = New String() {"1000", "1000", "1000", "1000", "1000", "1000", "1000", "1000", "1000", "1000", "1000", "1000", "1000", "1000", "20000", "200000"}
        ' Holds 2000 at indexes 0 to 12, then 4000, 30000 and 300000. Only the 74 to 89 range
        ' reads it, at STRINGData(q + 116), so programs 87, 88 and 89 are the ones that differ.
        Dim BuildRange4 As String() = New String() {"2000", "2000", "2000", "2000", "2000", "2000", "2000", "2000", "2000", "2000", "2000", "2000", "2000", "4000", "30000", "300000"}
        ' Eleven word values for programs 108 to 118, stored at WORDData(q). They sit
        ' symmetrically around 32768 at distances of 1, 10, 100, 1000 and 5000 either side, with
        ' 32768 itself in the middle. Program 108 gets 27768, program 113 gets 32768 and program
        ' 118 gets 37768.
        Dim BuildData1 As Integer() = New Integer() {27768, 31768, 32668, 32758, 32767, 32768, 32769, 32778, 32868, 33768, 37768}
        ' Same shape as BuildData1, but the outer pair sits 10000 either side (22768 and 42768).
        ' Programs 119 to 129 store it at WORDData(q + 8) and programs 130 to 140 at WORDData(q +
        ' 16). Both ranges span eleven numbers, matching the eleven entries.
        Dim BuildData2 As Integer() = New Integer() {22768, 31768, 32668, 32758, 32767, 32768, 32769, 32778, 32868, 33768, 42768}
        ' Labels are single values or inclusive ranges, and none of them overlap, so each number
        ' reaches at most one branch. Numbers 167 to 998, negatives and anything above 999 fall
        ' through to Case Else.
        Select Case program
            '0 Voltage
            Case 0
                ' Program 0 is the only preset that writes all twelve byte blocks, including
                ' BYTEData(q + 88). It sets almost every byte to 0; the byte at q + 24 is set to
                ' 1. The inline labels for a given offset vary between branches, so compare
                ' presets by offset rather than by label.
                For q = 0 To 7
                    CaldaRen.BYTEData(q) = 0 '5 wire
                    CaldaRen.BYTEData(q + 8) = 0 'SOURCE FUNC I
                    CaldaRen.BYTEData(q + 16) = 0  'SOURCE SHAPE
                    CaldaRen.BYTEData(q + 24) = 1 'RANGE
                    CaldaRen.BYTEData(q + 32) = 0 'DELTA MODE
                    CaldaRen.BYTEData(q + 40) = 0 'SOUR.Y FUNC
                    CaldaRen.BYTEData(q + 48) = 0 'SOUR.Y SHAPE
                    CaldaRen.BYTEData(q + 56) = 0 'SOUR.Y RANGE
                    CaldaRen.BYTEData(q + 64) = 0 'SWEEP MODE
                    CaldaRen.BYTEData(q + 72) = 0 'MEAs. FUNC
                    CaldaRen.BYTEData(q + 80) = 0 'MEAs. Z FUNC
                    CaldaRen.BYTEData(q + 88) = 0 'MEAs. Z SHAPE
                    ' All five word blocks get 32768 here. Most later presets also leave 32768 in
                    ' the word blocks they do not vary.
                    CaldaRen.WORDData(q) = 32768 'sour.x level
                    CaldaRen.WORDData(q + 8) = 32768   'sour.y level
                    CaldaRen.WORDData(q + 16) = 32768   'sour.z level
                    CaldaRen.WORDData(q + 24) = 32768 'sour.x Deltalevel
                    CaldaRen.WORDData(q + 32) = 32768 'sour.y Deltalevel
                    ' The string blocks store text exactly as written, and the formats differ
                    ' across presets ("5.", ".5", "0.010", "1.0"). Any change that compares these
                    ' strings as text rather than as numbers would treat "0.5" and ".5" as
                    ' different.
                    CaldaRen.STRINGData(q + 100) = "0.001" 'sour.x sweep begin
                    CaldaRen.STRINGData(q + 108) = "1.0" 'sour.x sweep end
                    CaldaRen.STRINGData(q + 116) = "2.0" 'sour.x sweep step
                    CaldaRen.STRINGData(q + 124) = "0.0" 'sour.y sweep begin 
                    CaldaRen.STRINGData(q + 132) = "0.1" 'sour.y sweep end
                    CaldaRen.STRINGData(q + 140) = "0.2" 'sour.y sweep step
                    CaldaRen.STRINGData(q + 148) = "0.0" 'sour.z sweep begin
                    CaldaRen.STRINGData(q + 156) = "0.0" 'sour.z sweep end 
                    CaldaRen.STRINGData(q + 164) = "0.01" 'sour.z sweep step
                Next q
                'I Source
            Case 1
                ' Programs 1 to 9 share one template. The bytes are 0 at q + 32, 1 at q, 3 at q +
                ' 40, 2 at q + 24, 1 at q + 80, and 0 at q + 48 and q + 56. The words are 37768,
                ' 27768, 34768, 33768 and 32768 at offsets 8, 16, 0, 24 and 32. The presets differ
                ' only in the bytes at q + 8, q + 64 and q + 72 and in the strings. Program 1 puts
                ' 0 in all three of those bytes.
                For q = 0 To 7
                    CaldaRen.BYTEData(q + 32) = 0 '2 wire
                    CaldaRen.BYTEData(q + 72) = 0 'Meas. FUNC I
                    CaldaRen.BYTEData(q) = 1
                    CaldaRen.BYTEData(q + 40) = 3 'SOUR.y FUNC V
                    CaldaRen.BYTEData(q + 24) = 2
                    CaldaRen.BYTEData(q + 80) = 1
                    CaldaRen.BYTEData(q + 64) = 0
                    CaldaRen.BYTEData(q + 56) = 0 'SOUR.y RANGE AUTO
                    CaldaRen.BYTEData(q + 8) = 0
                    CaldaRen.BYTEData(q + 16) = 1 'sweep step
                    CaldaRen.BYTEData(q + 48) = 0
                    ' 37768 and 27768 lie 5000 above and below 32768; 34768 and 33768 lie 2000 and
                    ' 1000 above it. These five word values recur unchanged through programs 1 to
                    ' 9.
                    CaldaRen.WORDData(q + 8) = 37768
                    CaldaRen.WORDData(q + 16) = 27768
                    CaldaRen.WORDData(q) = 34768 'int
                    CaldaRen.WORDData(q + 24) = 33768 'sour.x Range
                    CaldaRen.WORDData(q + 32) = 32768
                    ' These strings match those of programs 8 and 9 exactly. Programs 1, 8 and 9
                    ' therefore differ only in the byte at q + 64.
                    CaldaRen.STRINGData(q + 100) = "0.0"
                    CaldaRen.STRINGData(q + 108) = "0.12"
                    CaldaRen.STRINGData(q + 116) = "0.15"
                    CaldaRen.STRINGData(q + 124) = "0.01" 'delta level
                    CaldaRen.STRINGData(q + 132) = "0.05"
                    CaldaRen.STRINGData(q + 140) = "0.06"
                    CaldaRen.STRINGData(q + 148) = "0.01"
                    CaldaRen.STRINGData(q + 156) = "0.5"
                    CaldaRen.STRINGData(q + 164) = "0.5"
                Next q
            ' Programs 2 and 3 write identical values, because nothing inside the branch uses the
            ' program number. Compared with program 1, they set q + 8 to 2 and use a string set
            ' that starts 0.010, 0.100, 0.110.
            Case 2, 3
                For q = 0 To 7
                    CaldaRen.BYTEData(q + 32) = 0 '2 wire
                    CaldaRen.BYTEData(q + 72) = 0 'Meas. FUNC I
                    CaldaRen.BYTEData(q) = 1
                    CaldaRen.BYTEData(q + 40) = 3 'SOUR.y FUNC V
                    CaldaRen.BYTEData(q + 24) = 2
                    CaldaRen.BYTEData(q + 80) = 1
                    CaldaRen.BYTEData(q + 64) = 0
                    CaldaRen.BYTEData(q + 56) = 0 'SOUR.y RANGE AUTO
                    ' This byte is the only byte that separates programs 2 and 3 from program 1;
                    ' programs 4 to 7 go on to change it or the byte at q + 72.
                    CaldaRen.BYTEData(q + 8) = 2
                    CaldaRen.BYTEData(q + 16) = 1 'sweep step
                    CaldaRen.BYTEData(q + 48) = 0
                    CaldaRen.WORDData(q + 8) = 37768
                    CaldaRen.WORDData(q + 16) = 27768
                    CaldaRen.WORDData(q) = 34768 'int
                    CaldaRen.WORDData(q + 24) = 33768 'sour.x Range
                    CaldaRen.WORDData(q + 32) = 32768
                    CaldaRen.STRINGData(q + 100) = "0.010"
                    CaldaRen.STRINGData(q + 108) = "0.100"
                    CaldaRen.STRINGData(q + 116) = "0.110"
                    CaldaRen.STRINGData(q + 124) = "0.010" 'delta level
                    CaldaRen.STRINGData(q + 132) = "0.030"
                    CaldaRen.STRINGData(q + 140) = "0.050"
                    CaldaRen.STRINGData(q + 148) = "0.010"
                    CaldaRen.STRINGData(q + 156) = "0.5"
                    CaldaRen.STRINGData(q + 164) = "0.5"
                Next q
            ' Identical to programs 2 and 3, including the strings, except that BYTEData(q + 8) is
            ' 3 instead of 2.
            Case 4
                For q = 0 To 7
                    CaldaRen.BYTEData(q + 32) = 0 '2 wire
                    CaldaRen.BYTEData(q + 72) = 0 'Meas. FUNC I
                    CaldaRen.BYTEData(q) = 1
                    CaldaRen.BYTEData(q + 40) = 3 'SOUR.y FUNC V
                    CaldaRen.BYTEData(q + 24) = 2
                    CaldaRen.BYTEData(q + 80) = 1
                    CaldaRen.BYTEData(q + 64) = 0
                    CaldaRen.BYTEData(q + 56) = 0 'SOUR.y RANGE AUTO
                    CaldaRen.BYTEData(q + 8) = 3
                    CaldaRen.BYTEData(q + 16) = 1 'sweep step
                    CaldaRen.BYTEData(q + 48) = 0
                    CaldaRen.WORDData(q + 8) = 37768
                    CaldaRen.WORDData(q + 16) = 27768
                    CaldaRen.WORDData(q) = 34768 'int
                    CaldaRen.WORDData(q + 24) = 33768 'sour.x Range
                    CaldaRen.WORDData(q + 32) = 32768
                    CaldaRen.STRINGData(q + 100) = "0.010"
                    CaldaRen.STRINGData(q + 108) = "0.100"
                    CaldaRen.STRINGData(q + 116) = "0.110"
                    CaldaRen.STRINGData(q + 124) = "0.010" 'delta level
                    CaldaRen.STRINGData(q + 132) = "0.030"
                    CaldaRen.STRINGData(q + 140) = "0.050"
                    CaldaRen.STRINGData(q + 148) = "0.010"
                    CaldaRen.STRINGData(q + 156) = "0.5"
                    CaldaRen.STRINGData(q + 164) = "0.5"
                Next q
            ' Same as programs 2 and 3 apart from BYTEData(q + 72) = 1. Across programs 5, 6 and 7
            ' that byte steps through 1, 2 and 3, and the strings grow tenfold at each step.
            Case 5
                For q = 0 To 7
                    CaldaRen.BYTEData(q + 32) = 0 '2 wire
                    CaldaRen.BYTEData(q + 72) = 1 'Meas. FUNC I
                    CaldaRen.BYTEData(q) = 1
                    CaldaRen.BYTEData(q + 40) = 3 'SOUR.y FUNC V
                    CaldaRen.BYTEData(q + 24) = 2
                    CaldaRen.BYTEData(q + 80) = 1
                    CaldaRen.BYTEData(q + 64) = 0
                    CaldaRen.BYTEData(q + 56) = 0 'SOUR.y RANGE AUTO
                    CaldaRen.BYTEData(q + 8) = 2
                    CaldaRen.BYTEData(q + 16) = 1 'sweep step
                    CaldaRen.BYTEData(q + 48) = 0
                    CaldaRen.WORDData(q + 8) = 37768
                    CaldaRen.WORDData(q + 16) = 27768
                    CaldaRen.WORDData(q) = 34768 'int
                    CaldaRen.WORDData(q + 24) = 33768 'sour.x Range
                    CaldaRen.WORDData(q + 32) = 32768
                    CaldaRen.STRINGData(q + 100) = "0.010"
                    CaldaRen.STRINGData(q + 108) = "0.100"
                    CaldaRen.STRINGData(q + 116) = "0.110"
                    CaldaRen.STRINGData(q + 124) = "0.010" 'delta level
                    CaldaRen.STRINGData(q + 132) = "0.030"
                    CaldaRen.STRINGData(q + 140) = "0.050"
                    CaldaRen.STRINGData(q + 148) = "0.010"
                    CaldaRen.STRINGData(q + 156) = "0.5"
                    CaldaRen.STRINGData(q + 164) = "0.5"
                Next q
            ' BYTEData(q + 72) is 2 here. The first seven strings are ten times the program 5
            ' values (0.010 becomes 0.100, 0.030 becomes 0.30), and the last two go from 0.5 to 5.
            Case 6
                For q = 0 To 7
                    CaldaRen.BYTEData(q + 32) = 0 '2 wire
                    CaldaRen.BYTEData(q + 72) = 2 'Meas. FUNC I
                    CaldaRen.BYTEData(q) = 1
                    CaldaRen.BYTEData(q + 40) = 3 'SOUR.y FUNC V
                    CaldaRen.BYTEData(q + 24) = 2
                    CaldaRen.BYTEData(q + 80) = 1
                    CaldaRen.BYTEData(q + 64) = 0
                    CaldaRen.BYTEData(q + 56) = 0 'SOUR.y RANGE AUTO
                    CaldaRen.BYTEData(q + 8) = 2
                    CaldaRen.BYTEData(q + 16) = 1 'sweep step
                    CaldaRen.BYTEData(q + 48) = 0
                    CaldaRen.WORDData(q + 8) = 37768
                    CaldaRen.WORDData(q + 16) = 27768
                    CaldaRen.WORDData(q) = 34768 'int
                    CaldaRen.WORDData(q + 24) = 33768 'sour.x Range
                    CaldaRen.WORDData(q + 32) = 32768
                    CaldaRen.STRINGData(q + 100) = "0.100"
                    CaldaRen.STRINGData(q + 108) = "1.00"
                    CaldaRen.STRINGData(q + 116) = "1.10"
                    CaldaRen.STRINGData(q + 124) = "0.10" 'delta level
                    CaldaRen.STRINGData(q + 132) = "0.30"
                    CaldaRen.STRINGData(q + 140) = "0.50"
                    CaldaRen.STRINGData(q + 148) = "0.10"
                    CaldaRen.STRINGData(q + 156) = "5"
                    CaldaRen.STRINGData(q + 164) = "5"
                Next q
            ' BYTEData(q + 72) is 3, and the strings grow another tenfold from program 6 (0.100
            ' becomes 1.0, 1.10 becomes 11.0). The last two stay at five, written as "5.".
            Case 7
                For q = 0 To 7
                    CaldaRen.BYTEData(q + 32) = 0 '2 wire
                    CaldaRen.BYTEData(q + 72) = 3 'Meas. FUNC I
                    CaldaRen.BYTEData(q) = 1
                    CaldaRen.BYTEData(q + 40) = 3 'SOUR.y FUNC V
                    CaldaRen.BYTEData(q + 24) = 2
                    CaldaRen.BYTEData(q + 80) = 1
                    CaldaRen.BYTEData(q + 64) = 0
                    CaldaRen.BYTEData(q + 56) = 0 'SOUR.y RANGE AUTO
                    CaldaRen.BYTEData(q + 8) = 2
                    CaldaRen.BYTEData(q + 16) = 1 'sweep step
                    CaldaRen.BYTEData(q + 48) = 0
                    CaldaRen.WORDData(q + 8) = 37768
                    CaldaRen.WORDData(q + 16) = 27768
                    CaldaRen.WORDData(q) = 34768 'int
                    CaldaRen.WORDData(q + 24) = 33768 'sour.x Range
                    CaldaRen.WORDData(q + 32) = 32768
                    CaldaRen.STRINGData(q + 100) = "1.0"
                    CaldaRen.STRINGData(q + 108) = "10.0"
                    CaldaRen.STRINGData(q + 116) = "11.0"
                    CaldaRen.STRINGData(q + 124) = "1.0" 'delta level
                    CaldaRen.STRINGData(q + 132) = "3.0"
                    CaldaRen.STRINGData(q + 140) = "5.0"
                    CaldaRen.STRINGData(q + 148) = "1.0"
                    CaldaRen.STRINGData(q + 156) = "5."
                    CaldaRen.STRINGData(q + 164) = "5."
                Next q
            ' Programs 8 and 9 write identical values. They repeat program 1's bytes, words and
            ' strings, changing only BYTEData(q + 64), which is 1 here.
            Case 8, 9
                For q = 0 To 7
                    CaldaRen.BYTEData(q + 32) = 0 '2 wire
                    CaldaRen.BYTEData(q + 72) = 0 'Meas. FUNC I
                    CaldaRen.BYTEData(q) = 1
                    CaldaRen.BYTEData(q + 40) = 3 'SOUR.y FUNC V
                    CaldaRen.BYTEData(q + 24) = 2
                    CaldaRen.BYTEData(q + 80) = 1
                    CaldaRen.BYTEData(q + 64) = 1 'SWEEP MODE LOG
                    CaldaRen.BYTEData(q + 56) = 0 'SOUR.y RANGE AUTO
                    CaldaRen.BYTEData(q + 8) = 0
                    CaldaRen.BYTEData(q + 16) = 1 'sweep step
                    CaldaRen.BYTEData(q + 48) = 0
                    CaldaRen.WORDData(q + 8) = 37768
                    CaldaRen.WORDData(q + 16) = 27768
                    CaldaRen.WORDData(q) = 34768 'int
                    CaldaRen.WORDData(q + 24) = 33768 'sour.x Range
                    CaldaRen.WORDData(q + 32) = 32768
                    CaldaRen.STRINGData(q + 100) = "0.0"
                    CaldaRen.STRINGData(q + 108) = "0.12"
                    CaldaRen.STRINGData(q + 116) = "0.15"
                    CaldaRen.STRINGData(q + 124) = "0.01" 'delta level
                    CaldaRen.STRINGData(q + 132) = "0.05"
                    CaldaRen.STRINGData(q + 140) = "0.06"
                    CaldaRen.STRINGData(q + 148) = "0.01"
                    CaldaRen.STRINGData(q + 156) = "0.5"
                    CaldaRen.STRINGData(q + 164) = "0.5"
                Next q
            ' First of the table-driven ranges: sixteen programs, indexed from 0 by program minus
            ' 10. The fixed part sets q + 32 to 2 and q + 80 to 0. WORDData(q) is 32768 instead of
            ' the 34768 used by programs 1 to 9, and both q + 108 and q + 116 hold 110000.
            Case 10 To 25
                For q = 0 To 7
                    CaldaRen.BYTEData(q + 32) = 2 '4 wire
                    CaldaRen.BYTEData(q + 72) = 0 'MEAs. FUNC V
                    CaldaRen.BYTEData(q) = 1
                    CaldaRen.BYTEData(q + 40) = 3 'SOUR.y FUNC V
                    CaldaRen.BYTEData(q + 24) = 2
                    CaldaRen.BYTEData(q + 80) = 0 'MEAs. zFUNC off
                    CaldaRen.BYTEData(q + 64) = 0 'SWEEP MODE OFF
                    CaldaRen.BYTEData(q + 56) = 0 'SOUR.y RANGE AUTO
                    CaldaRen.BYTEData(q + 8) = 0
                    CaldaRen.BYTEData(q + 16) = 1 'sweep step
                    CaldaRen.BYTEData(q + 48) = 0
                    CaldaRen.WORDData(q + 8) = 37768
                    CaldaRen.WORDData(q + 16) = 27768
                    CaldaRen.WORDData(q) = 32768 'int
                    CaldaRen.WORDData(q + 24) = 33768 'sour.x Range
                    CaldaRen.WORDData(q + 32) = 32768
                    CaldaRen.STRINGData(q + 100) = "0.0"
                    CaldaRen.STRINGData(q + 108) = "110000"
                    CaldaRen.STRINGData(q + 116) = "110000"
                    CaldaRen.STRINGData(q + 124) = "0.0" 'delta level
                    ' Only these two string blocks vary. Program 10 writes 0.001 and 0.002,
                    ' program 19 writes 0.05 and 0.1, and program 25 writes 50000 and 100000. The
                    ' first value is never larger than the second.
                    CaldaRen.STRINGData(q + 132) = BuildQrange1(program - 10)
                    CaldaRen.STRINGData(q + 140) = BuildRange1(program - 10)
                    CaldaRen.STRINGData(q + 148) = "0.0"
                    CaldaRen.STRINGData(q + 156) = "0.5"
                    CaldaRen.STRINGData(q + 164) = "0.5"
                Next q
            ' Same number of programs and the same fixed bytes as 10 to 25, except that q + 80 is
            ' 1. The index here is program minus 26, and four string blocks vary instead of two.
            Case 26 To 41
                For q = 0 To 7
                    CaldaRen.BYTEData(q + 32) = 2 '4 wire
                    CaldaRen.BYTEData(q + 72) = 0 'MEAs. FUNC V
                    CaldaRen.BYTEData(q) = 1
                    CaldaRen.BYTEData(q + 40) = 3 'SOUR.y FUNC V
                    CaldaRen.BYTEData(q + 24) = 2
                    ' This byte is the fixed difference between this range and the 10 to 25 range.
                    ' The ranges 42 to 57 and 58 to 73 alternate the same way: 0, then 1.
                    CaldaRen.BYTEData(q + 80) = 1 'MEAs. zFUNC on 100k
                    CaldaRen.BYTEData(q + 64) = 0 'SWEEP MODE OFF
                    CaldaRen.BYTEData(q + 56) = 0 'SOUR.y RANGE AUTO
                    CaldaRen.BYTEData(q + 8) = 0
                    CaldaRen.BYTEData(q + 16) = 1 'sweep step
                    CaldaRen.BYTEData(q + 48) = 0
                    CaldaRen.WORDData(q + 8) = 37768
                    CaldaRen.WORDData(q + 16) = 27768
                    CaldaRen.WORDData(q) = 32768 'int
                    CaldaRen.WORDData(q + 24) = 33768 'sour.x Range
                    CaldaRen.WORDData(q + 32) = 32768
                    CaldaRen.STRINGData(q + 100) = "0.0"
                    ' q + 108, q + 132 and q + 140 all take the BuildQrange1 entry, and q + 116
                    ' takes BuildRange1. Program 41 (index 15) therefore writes 50000, 100000,
                    ' 50000 and 50000 into these four blocks.
                    CaldaRen.STRINGData(q + 108) = BuildQrange1(program - 26)
                    CaldaRen.STRINGData(q + 116) = BuildRange1(program - 26)
                    CaldaRen.STRINGData(q + 124) = "0.0"
                    CaldaRen.STRINGData(q + 132) = BuildQrange1(program - 26)
                    CaldaRen.STRINGData(q + 140) = BuildQrange1(program - 26)
                    CaldaRen.STRINGData(q + 148) = "0.0"
                    CaldaRen.STRINGData(q + 156) = "0.5"
                    CaldaRen.STRINGData(q + 164) = "0.5"
                Next q
            ' Sixteen programs, indexed by program minus 42. The byte and word values match the 10
            ' to 25 range. The strings at q + 108 and q + 116 are 210000, and the varying pair
            ' comes from BuildRange1 and the doubled BuildRange2.
            Case 42 To 57
                For q = 0 To 7
                    CaldaRen.BYTEData(q + 32) = 2 '4 wire
                    CaldaRen.BYTEData(q + 72) = 0 'MEAs. FUNC V
                    CaldaRen.BYTEData(q) = 1
                    CaldaRen.BYTEData(q + 40) = 3 'SOUR.y FUNC V
                    CaldaRen.BYTEData(q + 24) = 2
                    CaldaRen.BYTEData(q + 80) = 0 'MEAs. zFUNC off

                    CaldaRen.BYTEData(q + 64) = 0 'SWEEP MODE OFF
                    CaldaRen.BYTEData(q + 56) = 0 'SOUR.y RANGE AUTO
                    CaldaRen.BYTEData(q + 8) = 0
                    CaldaRen.BYTEData(q + 16) = 1 'sweep step
                    CaldaRen.BYTEData(q + 48) = 0
                    CaldaRen.WORDData(q + 8) = 37768
                    CaldaRen.WORDData(q + 16) = 27768
                    CaldaRen.WORDData(q) = 32768 'int
                    CaldaRen.WORDData(q + 24) = 33768 'sour.x Range
                    CaldaRen.WORDData(q + 32) = 32768

                    CaldaRen.STRINGData(q + 100) = "0.0"
                    CaldaRen.STRINGData(q + 108) = "210000"
                    CaldaRen.STRINGData(q + 116) = "210000"
                    CaldaRen.STRINGData(q + 124) = "0.0"
                    ' Program 42 writes 0.002 and 0.004, and program 51 writes 0.1 and 0.2. The
                    ' second value is always twice the first.
                    CaldaRen.STRINGData(q + 132) = BuildRange1(program - 42)
                    CaldaRen.STRINGData(q + 140) = BuildRange2(program - 42)
                    CaldaRen.STRINGData(q + 148) = "0.0"
                    CaldaRen.STRINGData(q + 156) = "0.5"
                    CaldaRen.STRINGData(q + 164) = "0.5"
                Next q
            ' Sixteen programs, indexed by program minus 58, with q + 80 set to 1. Four string
            ' blocks vary: q + 108 and q + 140 from BuildRange1, q + 116 from BuildRange2, and q +
            ' 132 from BuildQrange1.
            Case 58 To 73
                For q = 0 To 7
                    CaldaRen.BYTEData(q + 32) = 2 '4 wire
                    CaldaRen.BYTEData(q + 72) = 0 'MEAs. FUNC V
                    CaldaRen.BYTEData(q) = 1
                    CaldaRen.BYTEData(q + 40) = 3 'SOUR.y FUNC V
                    CaldaRen.BYTEData(q + 24) = 2
                    CaldaRen.BYTEData(q + 80) = 1 'MEAs. zFUNC on
                    CaldaRen.BYTEData(q + 64) = 0 'SWEEP MODE OFF
                    CaldaRen.BYTEData(q + 56) = 0 'SOUR.y RANGE AUTO
                    CaldaRen.BYTEData(q + 8) = 0
                    CaldaRen.BYTEData(q + 16) = 1 'sweep step
                    CaldaRen.BYTEData(q + 48) = 0
                    CaldaRen.WORDData(q + 8) = 37768
                    CaldaRen.WORDData(q + 16) = 27768
                    CaldaRen.WORDData(q) = 32768 'int
                    CaldaRen.WORDData(q + 24) = 33768 'sour.x Range
                    CaldaRen.WORDData(q + 32) = 32768
                    CaldaRen.STRINGData(q + 100) = "0.0"
                    ' Program 60 (index 2) writes 0.004 at q + 108, 0.008 at q + 116, 0.002 at q +
                    ' 132 and 0.004 at q + 140.
                    CaldaRen.STRINGData(q + 108) = BuildRange1(program - 58)
                    CaldaRen.STRINGData(q + 116) = BuildRange2(program - 58)
                    CaldaRen.STRINGData(q + 124) = "0.0"
                    CaldaRen.STRINGData(q + 132) = BuildQrange1(program - 58)
                    CaldaRen.STRINGData(q + 140) = BuildRange1(program - 58)
                    CaldaRen.STRINGData(q + 148) = "0.0"
                    CaldaRen.STRINGData(q + 156) = "0.5"
                    CaldaRen.STRINGData(q + 164) = "0.5"
                Next q
            ' Sixteen programs, indexed by program minus 74, with q + 80 set to 1. Three tables
            ' feed four string blocks, and q + 132 is fixed at 0.5.
            Case 74 To 89
                For q = 0 To 7
                    CaldaRen.BYTEData(q + 32) = 2 '4 wire
                    CaldaRen.BYTEData(q + 72) = 0 'MEAs. FUNC V
                    CaldaRen.BYTEData(q) = 1
                    CaldaRen.BYTEData(q + 40) = 3 'SOUR.y FUNC V
                    CaldaRen.BYTEData(q + 24) = 2
                    CaldaRen.BYTEData(q + 80) = 1 ' 'MEAs. zFUNC on
                    CaldaRen.BYTEData(q + 64) = 0 'SWEEP MODE OFF
                    CaldaRen.BYTEData(q + 56) = 0 'SOUR.y RANGE AUTO
                    CaldaRen.BYTEData(q + 8) = 0
                    CaldaRen.BYTEData(q + 16) = 1 'sweep step
                    CaldaRen.BYTEData(q + 48) = 0
                    CaldaRen.WORDData(q + 8) = 37768
                    CaldaRen.WORDData(q + 16) = 27768
                    CaldaRen.WORDData(q) = 32768 'int
                    CaldaRen.WORDData(q + 24) = 33768 'sour.x Range
                    CaldaRen.WORDData(q + 32) = 32768
                    CaldaRen.STRINGData(q + 100) = "0.0"
                    ' For programs 74 to 87, q + 108 and q + 140 hold 1000 and q + 116 holds 2000
                    ' (4000 at program 87), while q + 124 still steps through BuildRange1. Program
                    ' 89 (index 15) writes 200000, 300000, 100000 and 200000 into q + 108, q +
                    ' 116, q + 124 and q + 140.
                    CaldaRen.STRINGData(q + 108) = BuildRange3(program - 74)
                    CaldaRen.STRINGData(q + 116) = BuildRange4(program - 74)
                    CaldaRen.STRINGData(q + 124) = BuildRange1(program - 74)
                    CaldaRen.STRINGData(q + 132) = "0.5"
                    CaldaRen.STRINGData(q + 140) = BuildRange3(program - 74)
                    CaldaRen.STRINGData(q + 148) = "0.0"
                    CaldaRen.STRINGData(q + 156) = "0.5"
                    CaldaRen.STRINGData(q + 164) = "0.5"
                Next q
            ' Sixteen programs, indexed by program minus 90. Unlike the other table-driven ranges,
            ' this one sets BYTEData(q + 8) to 2 and varies the first string block, at q + 100.
            Case 90 To 105
                For q = 0 To 7
                    CaldaRen.BYTEData(q + 32) = 2 '4 wire
                    CaldaRen.BYTEData(q + 72) = 0 'MEAs. FUNC V
                    CaldaRen.BYTEData(q) = 1
                    CaldaRen.BYTEData(q + 40) = 3 'SOUR.y FUNC V
                    CaldaRen.BYTEData(q + 24) = 2
                    CaldaRen.BYTEData(q + 80) = 1 'MEAs. zFUNC on
                    CaldaRen.BYTEData(q + 64) = 0 'SWEEP MODE OFF
                    CaldaRen.BYTEData(q + 56) = 0 'SOUR.y RANGE AUTO
                    CaldaRen.BYTEData(q + 8) = 2
                    CaldaRen.BYTEData(q + 16) = 1 'sweep step
                    CaldaRen.BYTEData(q + 48) = 0
                    CaldaRen.WORDData(q + 8) = 37768
                    CaldaRen.WORDData(q + 16) = 27768
                    CaldaRen.WORDData(q) = 32768 'int
                    CaldaRen.WORDData(q + 24) = 33768 'sour.x Range
                    CaldaRen.WORDData(q + 32) = 32768
                    ' q + 100 takes BuildRange1 and q + 116 takes BuildRange3, while q + 108 stays
                    ' at 500. Program 90 writes 0.002, 500 and 1000; program 105 writes 100000,
                    ' 500 and 200000.
                    CaldaRen.STRINGData(q + 100) = BuildRange1(program - 90)
                    CaldaRen.STRINGData(q + 108) = "500"
                    CaldaRen.STRINGData(q + 116) = BuildRange3(program - 90)
                    CaldaRen.STRINGData(q + 124) = "0.0"
                    CaldaRen.STRINGData(q + 132) = "300"
                    CaldaRen.STRINGData(q + 140) = "500"
                    CaldaRen.STRINGData(q + 148) = "0.0"
                    CaldaRen.STRINGData(q + 156) = "0.5"
                    CaldaRen.STRINGData(q + 164) = "0.5"
                Next q
            ' Programs 106 and 107 write the same values except BYTEData(q). All five word blocks
            ' are 32768, and the strings are the fixed set 0.0, 2, 4, 0.0, .5, 1, 0.0, 0.5, 0.5.
            Case 106
                For q = 0 To 7
                    CaldaRen.BYTEData(q + 32) = 2 '4 wire
                    CaldaRen.BYTEData(q + 72) = 0 'MEAs. FUNC V
                    ' This is the one byte that separates 106 from 107, which writes 1 here.
                    CaldaRen.BYTEData(q) = 0
                    CaldaRen.BYTEData(q + 40) = 3 'SOUR.y FUNC V
                    CaldaRen.BYTEData(q + 24) = 2
                    CaldaRen.BYTEData(q + 80) = 0 'MEAs. Z FUNC off
                    CaldaRen.BYTEData(q + 64) = 0 'SWEEP MODE OFF
                    CaldaRen.BYTEData(q + 56) = 0 'SOUR.y RANGE AUTO
                    CaldaRen.BYTEData(q + 8) = 0
                    CaldaRen.BYTEData(q + 16) = 1 'sweep step
                    CaldaRen.BYTEData(q + 48) = 0
                    CaldaRen.WORDData(q + 8) = 32768
                    CaldaRen.WORDData(q + 16) = 32768
                    CaldaRen.WORDData(q) = 32768 'int
                    CaldaRen.WORDData(q + 24) = 32768 'sour.x Range
                    CaldaRen.WORDData(q + 32) = 32768
                    CaldaRen.STRINGData(q + 100) = "0.0"
                    CaldaRen.STRINGData(q + 108) = "2"
                    CaldaRen.STRINGData(q + 116) = "4"
                    CaldaRen.STRINGData(q + 124) = "0.0"
                    CaldaRen.STRINGData(q + 132) = ".5"
                    CaldaRen.STRINGData(q + 140) = "1"
                    CaldaRen.STRINGData(q + 148) = "0.0"
                    CaldaRen.STRINGData(q + 156) = "0.5"
                    CaldaRen.STRINGData(q + 164) = "0.5"
                Next q
            Case 107
                For q = 0 To 7
                    CaldaRen.BYTEData(q + 32) = 2 '4 wire
                    CaldaRen.BYTEData(q + 72) = 0 'MEAs. FUNC V
                    CaldaRen.BYTEData(q) = 1
                    CaldaRen.BYTEData(q + 40) = 3 'SOUR.y FUNC V
                    CaldaRen.BYTEData(q + 24) = 2
                    CaldaRen.BYTEData(q + 80) = 0 'MEAs. Z FUNC off
                    CaldaRen.BYTEData(q + 64) = 0 'SWEEP MODE OFF
                    CaldaRen.BYTEData(q + 56) = 0 'SOUR.y RANGE AUTO
                    CaldaRen.BYTEData(q + 8) = 0
                    CaldaRen.BYTEData(q + 16) = 1 'sweep step
                    CaldaRen.BYTEData(q + 48) = 0
                    CaldaRen.WORDData(q + 8) = 32768
                    CaldaRen.WORDData(q + 16) = 32768
                    CaldaRen.WORDData(q) = 32768 'int
                    CaldaRen.WORDData(q + 24) = 32768 'sour.x Range
                    CaldaRen.WORDData(q + 32) = 32768
                    CaldaRen.STRINGData(q + 100) = "0.0"
                    CaldaRen.STRINGData(q + 108) = "2"
                    CaldaRen.STRINGData(q + 116) = "4"
                    CaldaRen.STRINGData(q + 124) = "0.0"
                    CaldaRen.STRINGData(q + 132) = ".5"
                    CaldaRen.STRINGData(q + 140) = "1"
                    CaldaRen.STRINGData(q + 148) = "0.0"
                    CaldaRen.STRINGData(q + 156) = "0.5"
                    CaldaRen.STRINGData(q + 164) = "0.5"
                Next q
            ' Eleven programs, indexed into BuildData1 by program minus 108. This is the first
            ' group that varies a word rather than a string. Only WORDData(q) changes, and every
            ' other word block stays at 32768.
            Case 108 To 118
                For q = 0 To 7
                    CaldaRen.BYTEData(q + 32) = 2 '4 wire
                    CaldaRen.BYTEData(q + 72) = 0 'MEAs. FUNC V
                    CaldaRen.BYTEData(q) = 1
                    CaldaRen.BYTEData(q + 40) = 3 'SOUR.y FUNC V
                    CaldaRen.BYTEData(q + 24) = 2
                    CaldaRen.BYTEData(q + 80) = 0 'MEAs. zFUNC off
                    CaldaRen.BYTEData(q + 64) = 0 'SWEEP MODE OFF
                    CaldaRen.BYTEData(q + 56) = 0 'SOUR.y RANGE AUTO
                    CaldaRen.BYTEData(q + 8) = 0
                    CaldaRen.BYTEData(q + 16) = 1 'sweep step
                    CaldaRen.BYTEData(q + 48) = 0
                    CaldaRen.WORDData(q + 8) = 32768
                    CaldaRen.WORDData(q + 16) = 32768
                    ' Program 108 writes 27768, 112 writes 32767, 113 writes 32768 and 114 writes
                    ' 32769. The fixed strings 3000.1, 3000.2, 3000 and 3000.1 are shared by this
                    ' range and the next two.
                    CaldaRen.WORDData(q) = BuildData1(program - 108) 'int
                    CaldaRen.WORDData(q + 24) = 32768 'sour.x Range
                    CaldaRen.WORDData(q + 32) = 32768
                    CaldaRen.STRINGData(q + 100) = "0.0"
                    CaldaRen.STRINGData(q + 108) = "3000.1"
                    CaldaRen.STRINGData(q + 116) = "3000.2"
                    CaldaRen.STRINGData(q + 124) = "0.0"
                    CaldaRen.STRINGData(q + 132) = "3000"
                    CaldaRen.STRINGData(q + 140) = "3000.1"
                    CaldaRen.STRINGData(q + 148) = "0.0"
                    CaldaRen.STRINGData(q + 156) = "0.5"
                    CaldaRen.STRINGData(q + 164) = "0.5"
                Next q
            ' Same as 108 to 118, except that the varying word moves to WORDData(q + 8), read from
            ' BuildData2 by program minus 119. WORDData(q) goes back to 32768.
            Case 119 To 129
                For q = 0 To 7
                    CaldaRen.BYTEData(q + 32) = 2 '4 wire
                    CaldaRen.BYTEData(q + 72) = 0 'MEAs. FUNC V
                    CaldaRen.BYTEData(q) = 1
                    CaldaRen.BYTEData(q + 40) = 3 'SOUR.y FUNC V
                    CaldaRen.BYTEData(q + 24) = 2
                    CaldaRen.BYTEData(q + 80) = 0 'MEAs. zFUNC off
                    CaldaRen.BYTEData(q + 64) = 0 'SWEEP MODE OFF
                    CaldaRen.BYTEData(q + 56) = 0 'SOUR.y RANGE AUTO
                    CaldaRen.BYTEData(q + 8) = 0
                    CaldaRen.BYTEData(q + 16) = 1 'sweep step
                    CaldaRen.BYTEData(q + 48) = 0
                    ' Program 119 writes 22768, 124 writes 32768 and 129 writes 42768.
                    CaldaRen.WORDData(q + 8) = BuildData2(program - 119)
                    CaldaRen.WORDData(q + 16) = 32768
                    CaldaRen.WORDData(q) = 32768 'int
                    CaldaRen.WORDData(q + 24) = 32768 'sour.x Range
                    CaldaRen.WORDData(q + 32) = 32768
                    CaldaRen.STRINGData(q + 100) = "0.0"
                    CaldaRen.STRINGData(q + 108) = "3000.1"
                    CaldaRen.STRINGData(q + 116) = "3000.2"
                    CaldaRen.STRINGData(q + 124) = "0.0"
                    CaldaRen.STRINGData(q + 132) = "3000"
                    CaldaRen.STRINGData(q + 140) = "3000.1"
                    CaldaRen.STRINGData(q + 148) = "0.0"
                    CaldaRen.STRINGData(q + 156) = "0.5"
                    CaldaRen.STRINGData(q + 164) = "0.5"
                Next q
            ' Eleven programs, indexed by program minus 130. The varying BuildData2 word moves
            ' again, to WORDData(q + 16), and BYTEData(q + 32) becomes 3 instead of 2. The strings
            ' match the two ranges above.
            Case 130 To 140
                For q = 0 To 7
                    CaldaRen.BYTEData(q + 32) = 3 '6 wire
                    CaldaRen.BYTEData(q + 72) = 0 'MEAs. FUNC V
                    CaldaRen.BYTEData(q) = 1
                    CaldaRen.BYTEData(q + 40) = 3 'SOUR.y FUNC V
                    CaldaRen.BYTEData(q + 24) = 2
                    CaldaRen.BYTEData(q + 80) = 0 'MEAs. zFUNC off

                    CaldaRen.BYTEData(q + 64) = 0 'SWEEP MODE OFF
                    CaldaRen.BYTEData(q + 56) = 0 'SOUR.y RANGE AUTO
                    CaldaRen.BYTEData(q + 8) = 0
                    CaldaRen.BYTEData(q + 16) = 1 'sweep step
                    CaldaRen.BYTEData(q + 48) = 0
                    CaldaRen.WORDData(q + 8) = 32768
                    ' Program 131 (index 1) writes 31768 here and program 140 writes 42768.
                    ' WORDData(q + 8) stays at 32768 throughout.
                    CaldaRen.WORDData(q + 16) = BuildData2(program - 130)
                    CaldaRen.WORDData(q) = 32768 'int
                    CaldaRen.WORDData(q + 24) = 32768 'sour.x Range
                    CaldaRen.WORDData(q + 32) = 32768
                    CaldaRen.STRINGData(q + 100) = "0.0"
                    CaldaRen.STRINGData(q + 108) = "3000.1"
                    CaldaRen.STRINGData(q + 116) = "3000.2"
                    CaldaRen.STRINGData(q + 124) = "0.0"
                    CaldaRen.STRINGData(q + 132) = "3000"
                    CaldaRen.STRINGData(q + 140) = "3000.1"
                    CaldaRen.STRINGData(q + 148) = "0.0"
                    CaldaRen.STRINGData(q + 156) = "0.5"
                    CaldaRen.STRINGData(q + 164) = "0.5"
                Next q
            ' A single program with the byte pattern of the table-driven ranges (q + 32 = 2, q +
            ' 80 = 0) but fixed words. It puts 42768 at q + 8 and 27768 at q, the outermost
            ' BuildData2 and BuildData1 values. Its strings 20, 20, 2, 4, 10 at q + 108 to q + 140
            ' recur in 146, 147 and 154 to 164. Programs 148 and 149 change only the last of them.
            Case 141
                For q = 0 To 7
                    CaldaRen.BYTEData(q + 32) = 2 '4 wire
                    CaldaRen.BYTEData(q + 72) = 0 'MEAs. FUNC V
                    CaldaRen.BYTEData(q) = 1
                    CaldaRen.BYTEData(q + 40) = 3 'SOUR.y FUNC V
                    CaldaRen.BYTEData(q + 24) = 2
                    CaldaRen.BYTEData(q + 80) = 0 'MEAs. zFUNC off
                    CaldaRen.BYTEData(q + 64) = 0 'SWEEP MODE OFF
                    CaldaRen.BYTEData(q + 56) = 0 'SOUR.y RANGE AUTO
                    CaldaRen.BYTEData(q + 8) = 0
                    CaldaRen.BYTEData(q + 16) = 1 'sweep step
                    CaldaRen.BYTEData(q + 48) = 0
                    CaldaRen.WORDData(q + 8) = 42768
                    CaldaRen.WORDData(q + 16) = 32768
                    CaldaRen.WORDData(q) = 27768 'int
                    CaldaRen.WORDData(q + 24) = 32768 'sour.x Range
                    CaldaRen.WORDData(q + 32) = 32768
                    CaldaRen.STRINGData(q + 100) = "0.0"
                    CaldaRen.STRINGData(q + 108) = "20"
                    CaldaRen.STRINGData(q + 116) = "20"
                    CaldaRen.STRINGData(q + 124) = "2"
                    CaldaRen.STRINGData(q + 132) = "4"
                    CaldaRen.STRINGData(q + 140) = "10"
                    CaldaRen.STRINGData(q + 148) = "0.0"
                    CaldaRen.STRINGData(q + 156) = "0.5"
                    CaldaRen.STRINGData(q + 164) = "0.5"
                Next q
            ' Programs 142 and 143 are identical except WORDData(q + 24). Both set q + 32 to 4, q
            ' + 8 to 1 and q + 80 to 1, and keep 32768 in the other word blocks.
            Case 142
                For q = 0 To 7
                    CaldaRen.BYTEData(q + 32) = 4 'current
                    CaldaRen.BYTEData(q + 72) = 0 'MEAs. FUNC I
                    CaldaRen.BYTEData(q) = 1
                    CaldaRen.BYTEData(q + 40) = 3 'SOUR.y FUNC V
                    CaldaRen.BYTEData(q + 24) = 2
                    CaldaRen.BYTEData(q + 80) = 1 'MEAs. FUNC V
                    CaldaRen.BYTEData(q + 64) = 0 'SWEEP MODE OFF
                    CaldaRen.BYTEData(q + 56) = 0 'SOUR.y RANGE AUTO
                    CaldaRen.BYTEData(q + 8) = 1
                    ' 21 is a value that no earlier preset puts in this block; the next pair, 144
                    ' and 145, uses 9.
                    CaldaRen.BYTEData(q + 16) = 21
                    CaldaRen.BYTEData(q + 48) = 0
                    CaldaRen.WORDData(q + 8) = 32768
                    CaldaRen.WORDData(q + 16) = 32768
                    CaldaRen.WORDData(q) = 32768 'int
                    CaldaRen.WORDData(q + 24) = 33768 'sour.x Range
                    CaldaRen.WORDData(q + 32) = 32768
                    CaldaRen.STRINGData(q + 100) = "0.0"
                    CaldaRen.STRINGData(q + 108) = "2"
                    CaldaRen.STRINGData(q + 116) = "2.1"
                    CaldaRen.STRINGData(q + 124) = "0.0"
                    CaldaRen.STRINGData(q + 132) = "0.5"
                    CaldaRen.STRINGData(q + 140) = "1.0"
                    CaldaRen.STRINGData(q + 148) = "0.0"
                    CaldaRen.STRINGData(q + 156) = "0.5"
                    CaldaRen.STRINGData(q + 164) = "0.5"
                Next q
            Case 143
                For q = 0 To 7
                    CaldaRen.BYTEData(q + 32) = 4 'current
                    CaldaRen.BYTEData(q + 72) = 0 'MEAs. FUNC I
                    CaldaRen.BYTEData(q) = 1
                    CaldaRen.BYTEData(q + 40) = 3 'SOUR.y FUNC V
                    CaldaRen.BYTEData(q + 24) = 2
                    CaldaRen.BYTEData(q + 80) = 1 'MEAs. FUNC V
                    CaldaRen.BYTEData(q + 64) = 0 'SWEEP MODE OFF
                    CaldaRen.BYTEData(q + 56) = 0 'SOUR.y RANGE AUTO
                    CaldaRen.BYTEData(q + 8) = 1
                    CaldaRen.BYTEData(q + 16) = 21
                    CaldaRen.BYTEData(q + 48) = 0
                    CaldaRen.WORDData(q + 8) = 32768
                    CaldaRen.WORDData(q + 16) = 32768
                    CaldaRen.WORDData(q) = 32768 'int
                    ' This is the single field that separates 143 from 142. It holds 31768, 1000
                    ' below 32768, where 142 holds 33768, 1000 above.
                    CaldaRen.WORDData(q + 24) = 31768 'sour.x Range
                    CaldaRen.WORDData(q + 32) = 32768
                    CaldaRen.STRINGData(q + 100) = "0.0"
                    CaldaRen.STRINGData(q + 108) = "2"
                    CaldaRen.STRINGData(q + 116) = "2.1"
                    CaldaRen.STRINGData(q + 124) = "0.0"
                    CaldaRen.STRINGData(q + 132) = "0.5"
                    CaldaRen.STRINGData(q + 140) = "1.0"
                    CaldaRen.STRINGData(q + 148) = "0.0"
                    CaldaRen.STRINGData(q + 156) = "0.5"
                    CaldaRen.STRINGData(q + 164) = "0.5"
                Next q
            ' Programs 144 and 145 share q + 32 = 5 and q + 16 = 9. They also share the words
            ' 34768 and 30768 at q + 8 and q + 16, each 2000 away from 32768. They differ in
            ' BYTEData(q + 8), which is 1 here and 2 in 145, and in WORDData(q + 24).
            Case 144
                For q = 0 To 7
                    CaldaRen.BYTEData(q + 32) = 5 'current
                    CaldaRen.BYTEData(q + 72) = 0 'MEAs. FUNC I
                    CaldaRen.BYTEData(q) = 1
                    CaldaRen.BYTEData(q + 40) = 3 'SOUR.y FUNC V
                    CaldaRen.BYTEData(q + 24) = 2
                    CaldaRen.BYTEData(q + 80) = 1 'MEAs. FUNC V
                    CaldaRen.BYTEData(q + 64) = 0 'SWEEP MODE OFF
                    CaldaRen.BYTEData(q + 56) = 0 'SOUR.y RANGE AUTO
                    CaldaRen.BYTEData(q + 8) = 1
                    CaldaRen.BYTEData(q + 16) = 9
                    CaldaRen.BYTEData(q + 48) = 0
                    CaldaRen.WORDData(q + 8) = 34768
                    CaldaRen.WORDData(q + 16) = 30768
                    CaldaRen.WORDData(q) = 32768 'int
                    CaldaRen.WORDData(q + 24) = 32768 'sour.x Range
                    CaldaRen.WORDData(q + 32) = 32768
                    CaldaRen.STRINGData(q + 100) = "0.0"
                    CaldaRen.STRINGData(q + 108) = "4"
                    CaldaRen.STRINGData(q + 116) = "5"
                    CaldaRen.STRINGData(q + 124) = "0.0"
                    CaldaRen.STRINGData(q + 132) = "0.5" 'course POWER sweep
                    CaldaRen.STRINGData(q + 140) = "4"
                    CaldaRen.STRINGData(q + 148) = "0.0"
                    CaldaRen.STRINGData(q + 156) = "0.5"
                    CaldaRen.STRINGData(q + 164) = "0.5"
                Next q
            Case 145
                For q = 0 To 7
                    CaldaRen.BYTEData(q + 32) = 5 'current
                    CaldaRen.BYTEData(q + 72) = 0 'MEAs. FUNC I
                    CaldaRen.BYTEData(q) = 1
                    CaldaRen.BYTEData(q + 40) = 3 'SOUR.y FUNC V
                    CaldaRen.BYTEData(q + 24) = 2
                    CaldaRen.BYTEData(q + 80) = 1 'MEAs. FUNC V
                    CaldaRen.BYTEData(q + 64) = 0 'SWEEP MODE OFF
                    CaldaRen.BYTEData(q + 56) = 0 'SOUR.y RANGE AUTO
                    CaldaRen.BYTEData(q + 8) = 2
                    CaldaRen.BYTEData(q + 16) = 9
                    CaldaRen.BYTEData(q + 48) = 0
                    CaldaRen.WORDData(q + 8) = 34768
                    CaldaRen.WORDData(q + 16) = 30768
                    CaldaRen.WORDData(q) = 32768 'int
                    ' The word at q + 24 is 33268, 500 above the 32768 used by 144. Together with
                    ' the byte at q + 8, it is what sets 145 apart.
                    CaldaRen.WORDData(q + 24) = 33268 'sour.x TRACK
                    CaldaRen.WORDData(q + 32) = 32768
                    CaldaRen.STRINGData(q + 100) = "0.0"
                    CaldaRen.STRINGData(q + 108) = "4"
                    CaldaRen.STRINGData(q + 116) = "5"
                    CaldaRen.STRINGData(q + 124) = "0.0"
                    ' Written ".5" where 144 writes "0.5". The two are equal as numbers but not as
                    ' text.
                    CaldaRen.STRINGData(q + 132) = ".5" 'course POWER sweep
                    CaldaRen.STRINGData(q + 140) = "4"
                    CaldaRen.STRINGData(q + 148) = "0.0"
                    CaldaRen.STRINGData(q + 156) = "0.5"
                    CaldaRen.STRINGData(q + 164) = "0.5"
                Next q
            ' Programs 146 to 149 share q + 32 = 3, q + 80 = 1 and the word values of 141. Only
            ' 146 has BYTEData(q) = 0; 147 is 146 with that byte set to 1.
            Case 146
                For q = 0 To 7
                    CaldaRen.BYTEData(q + 32) = 3 '6 wire
                    CaldaRen.BYTEData(q + 72) = 0 'MEAs. FUNC V
                    CaldaRen.BYTEData(q) = 0
                    CaldaRen.BYTEData(q + 40) = 3 'SOUR.y FUNC V
                    CaldaRen.BYTEData(q + 24) = 2
                    CaldaRen.BYTEData(q + 80) = 1 'MEAs. zFUNC V
                    CaldaRen.BYTEData(q + 64) = 0 'SWEEP MODE OFF
                    CaldaRen.BYTEData(q + 56) = 0 'SOUR.y RANGE AUTO
                    CaldaRen.BYTEData(q + 8) = 0
                    CaldaRen.BYTEData(q + 16) = 1 'sweep step
                    CaldaRen.BYTEData(q + 48) = 0
                    CaldaRen.WORDData(q + 8) = 42768
                    CaldaRen.WORDData(q + 16) = 32768
                    CaldaRen.WORDData(q) = 27768 'int
                    CaldaRen.WORDData(q + 24) = 32768 'sour.x Range
                    CaldaRen.WORDData(q + 32) = 32768
                    CaldaRen.STRINGData(q + 100) = "0.0"
                    CaldaRen.STRINGData(q + 108) = "20"
                    CaldaRen.STRINGData(q + 116) = "20"
                    CaldaRen.STRINGData(q + 124) = "2"
                    CaldaRen.STRINGData(q + 132) = "4"
                    CaldaRen.STRINGData(q + 140) = "10"
                    CaldaRen.STRINGData(q + 148) = "0.0"
                    CaldaRen.STRINGData(q + 156) = "0.5"
                    CaldaRen.STRINGData(q + 164) = "0.5"
                Next q
            Case 147
                For q = 0 To 7
                    CaldaRen.BYTEData(q + 32) = 3 '6 wire
                    CaldaRen.BYTEData(q + 72) = 0 'MEAs. FUNC V
                    CaldaRen.BYTEData(q) = 1
                    CaldaRen.BYTEData(q + 40) = 3 'SOUR.y FUNC V
                    CaldaRen.BYTEData(q + 24) = 2
                    CaldaRen.BYTEData(q + 80) = 1 'MEAs. FUNC V
                    CaldaRen.BYTEData(q + 64) = 0 'SWEEP MODE OFF
                    CaldaRen.BYTEData(q + 56) = 0 'SOUR.y RANGE AUTO
                    CaldaRen.BYTEData(q + 8) = 0
                    CaldaRen.BYTEData(q + 16) = 1 'sweep step
                    CaldaRen.BYTEData(q + 48) = 0
                    CaldaRen.WORDData(q + 8) = 42768
                    CaldaRen.WORDData(q + 16) = 32768
                    CaldaRen.WORDData(q) = 27768 'int
                    CaldaRen.WORDData(q + 24) = 32768 'sour.x Range
                    CaldaRen.WORDData(q + 32) = 32768
                    CaldaRen.STRINGData(q + 100) = "0.0"
                    CaldaRen.STRINGData(q + 108) = "20"
                    CaldaRen.STRINGData(q + 116) = "20"
                    CaldaRen.STRINGData(q + 124) = "2"
                    CaldaRen.STRINGData(q + 132) = "4"
                    CaldaRen.STRINGData(q + 140) = "10"
                    CaldaRen.STRINGData(q + 148) = "0.0"
                    CaldaRen.STRINGData(q + 156) = "0.5"
                    CaldaRen.STRINGData(q + 164) = "0.5"
                Next q
            ' Differs from 147 in BYTEData(q + 8), which is 1, and in the string at q + 140, which
            ' is 100 instead of 10.
            Case 148
                For q = 0 To 7
                    CaldaRen.BYTEData(q + 32) = 3 '6 wire
                    CaldaRen.BYTEData(q + 72) = 0 'MEAs. FUNC V
                    CaldaRen.BYTEData(q) = 1
                    CaldaRen.BYTEData(q + 40) = 3 'SOUR.y FUNC V
                    CaldaRen.BYTEData(q + 24) = 2
                    CaldaRen.BYTEData(q + 80) = 1 'MEAs. zFUNC V
                    CaldaRen.BYTEData(q + 64) = 0 'SWEEP MODE OFF
                    CaldaRen.BYTEData(q + 56) = 0 'SOUR.y RANGE AUTO
                    CaldaRen.BYTEData(q + 8) = 1
                    CaldaRen.BYTEData(q + 16) = 1
                    CaldaRen.BYTEData(q + 48) = 0
                    CaldaRen.WORDData(q + 8) = 42768
                    CaldaRen.WORDData(q + 16) = 32768
                    CaldaRen.WORDData(q) = 27768 'int
                    CaldaRen.WORDData(q + 24) = 32768 'sour.x Range
                    CaldaRen.WORDData(q + 32) = 32768
                    CaldaRen.STRINGData(q + 100) = "0.0"
                    CaldaRen.STRINGData(q + 108) = "20"
                    CaldaRen.STRINGData(q + 116) = "20"
                    CaldaRen.STRINGData(q + 124) = "2"
                    CaldaRen.STRINGData(q + 132) = "4"
                    CaldaRen.STRINGData(q + 140) = "100"
                    CaldaRen.STRINGData(q + 148) = "0.0"
                    CaldaRen.STRINGData(q + 156) = "0.5"
                    CaldaRen.STRINGData(q + 164) = "0.5"
                Next q
            ' BYTEData(q + 8) goes back to 0 as in 147, and q + 140 rises to 1000. Programs 147,
            ' 148 and 149 thus give q + 140 the values 10, 100 and 1000.
            Case 149
                For q = 0 To 7
                    CaldaRen.BYTEData(q + 32) = 3 '6 wire
                    CaldaRen.BYTEData(q + 72) = 0 'MEAs. FUNC V
                    CaldaRen.BYTEData(q) = 1
                    CaldaRen.BYTEData(q + 40) = 3 'SOUR.y FUNC V
                    CaldaRen.BYTEData(q + 24) = 2
                    CaldaRen.BYTEData(q + 80) = 1 'MEAs. zFUNC V
                    CaldaRen.BYTEData(q + 64) = 0 'SWEEP MODE OFF
                    CaldaRen.BYTEData(q + 56) = 0 'SOUR.y RANGE AUTO
                    CaldaRen.BYTEData(q + 8) = 0
                    CaldaRen.BYTEData(q + 16) = 1 'sweep step
                    CaldaRen.BYTEData(q + 48) = 0
                    CaldaRen.WORDData(q + 8) = 42768
                    CaldaRen.WORDData(q + 16) = 32768
                    CaldaRen.WORDData(q) = 27768 'int
                    CaldaRen.WORDData(q + 24) = 32768 'sour.x Range
                    CaldaRen.WORDData(q + 32) = 32768
                    CaldaRen.STRINGData(q + 100) = "0.0"
                    CaldaRen.STRINGData(q + 108) = "20"
                    CaldaRen.STRINGData(q + 116) = "20"
                    CaldaRen.STRINGData(q + 124) = "2"
                    CaldaRen.STRINGData(q + 132) = "4"
                    CaldaRen.STRINGData(q + 140) = "1000"
                    CaldaRen.STRINGData(q + 148) = "0.0"
                    CaldaRen.STRINGData(q + 156) = "0.5"
                    CaldaRen.STRINGData(q + 164) = "0.5"
                Next q
            ' A single program with q + 32 = 3 and q + 80 = 0. It puts 37768 at q + 8 and 32768 in
            ' the other word blocks, and writes 40 and 60 at q + 108 and q + 116.
            Case 150
                For q = 0 To 7
                    CaldaRen.BYTEData(q + 32) = 3 '6 wire dual current
                    CaldaRen.BYTEData(q + 72) = 0 'MEAs. FUNC V
                    CaldaRen.BYTEData(q) = 1
                    CaldaRen.BYTEData(q + 40) = 3 'SOUR.y FUNC V
                    CaldaRen.BYTEData(q + 24) = 2
                    CaldaRen.BYTEData(q + 80) = 0 'MEAs. Z FUNC off
                    CaldaRen.BYTEData(q + 64) = 0 'SWEEP MODE OFF
                    CaldaRen.BYTEData(q + 56) = 0 'SOUR.y RANGE AUTO
                    CaldaRen.BYTEData(q + 8) = 0
                    CaldaRen.BYTEData(q + 16) = 1 'sweep step
                    CaldaRen.BYTEData(q + 48) = 0
                    CaldaRen.WORDData(q + 8) = 37768
                    CaldaRen.WORDData(q + 16) = 32768
                    CaldaRen.WORDData(q) = 32768 'int
                    CaldaRen.WORDData(q + 24) = 32768 'sour.x Range
                    CaldaRen.WORDData(q + 32) = 32768
                    CaldaRen.STRINGData(q + 100) = "0.0"
                    CaldaRen.STRINGData(q + 108) = "40"
                    CaldaRen.STRINGData(q + 116) = "60" 'sour.x subrange ends 40,60 ,1400 ,1600
                    CaldaRen.STRINGData(q + 124) = "0.0"
                    CaldaRen.STRINGData(q + 132) = "10" 'sour.x fine sweep
                    CaldaRen.STRINGData(q + 140) = "20" 'sour.x course sweep
                    CaldaRen.STRINGData(q + 148) = "0.0"
                    CaldaRen.STRINGData(q + 156) = "0.5"
                    CaldaRen.STRINGData(q + 164) = "0.5"
                Next q
            ' Three program numbers with one set of values, because nothing inside the branch uses
            ' the program number. Compared with 150, the byte at q + 80 is 1 and q + 108 is 50
            ' instead of 40.
            Case 151 To 153
                For q = 0 To 7
                    CaldaRen.BYTEData(q + 32) = 3
                    CaldaRen.BYTEData(q + 72) = 0 'MEAs. FUNC V
                    CaldaRen.BYTEData(q) = 1
                    CaldaRen.BYTEData(q + 40) = 3 'SOUR.y FUNC V
                    CaldaRen.BYTEData(q + 24) = 2
                    CaldaRen.BYTEData(q + 80) = 1 'MEAs. zFUNC V
                    CaldaRen.BYTEData(q + 64) = 0 'SWEEP MODE OFF
                    CaldaRen.BYTEData(q + 56) = 0 'SOUR.y RANGE AUTO
                    CaldaRen.BYTEData(q + 8) = 0
                    CaldaRen.BYTEData(q + 16) = 1 'sweep step
                    CaldaRen.BYTEData(q + 48) = 0
                    CaldaRen.WORDData(q + 8) = 37768
                    CaldaRen.WORDData(q + 16) = 32768
                    CaldaRen.WORDData(q) = 32768 'int
                    CaldaRen.WORDData(q + 24) = 32768 'sour.x Range
                    CaldaRen.WORDData(q + 32) = 32768
                    CaldaRen.STRINGData(q + 100) = "0.0"
                    CaldaRen.STRINGData(q + 108) = "50"
                    CaldaRen.STRINGData(q + 116) = "60" 'sour.x subrange ends 1400 ,1600
                    CaldaRen.STRINGData(q + 124) = "0.0"
                    CaldaRen.STRINGData(q + 132) = "10" 'sour.x fine sweep
                    CaldaRen.STRINGData(q + 140) = "20" 'sour.x course sweep
                    CaldaRen.STRINGData(q + 148) = "0.0"
                    CaldaRen.STRINGData(q + 156) = "0.5"
                    CaldaRen.STRINGData(q + 164) = "0.5"
                Next q
            ' Eleven programs that compute two bytes from the program number instead of looking
            ' them up in a table. Everything else is the same for all eleven, including the word
            ' 35768 at q + 8 (3000 above 32768) and "1" as the first string.
            Case 154 To 164
                For q = 0 To 7
                    CaldaRen.BYTEData(q + 32) = 2
                    CaldaRen.BYTEData(q + 72) = 0 'MEAs. FUNC V
                    CaldaRen.BYTEData(q) = 1
                    ' Capped at 3. Program 154 writes 0, 155 writes 1, 156 writes 2, and 157 to
                    ' 164 all write 3. Every result is between 0 and 3, so CByte cannot overflow
                    ' here.
                    CaldaRen.BYTEData(q + 40) = CByte(Math.Min(program - 154, 3)) 'SOUR.y FUNC V
                    ' Clamped to 2 through 7. Programs 154 to 158 write 2, because lower
                    ' differences are raised to 2. Program 159 writes 3, and 163 and 164 both
                    ' write 7 (164 − 156 = 8 is cut to 7). So 157 and 158 write the same pair of
                    ' computed bytes, and so do 163 and 164.
                    CaldaRen.BYTEData(q + 24) = CByte(Math.Min(Math.Max(program - 156, 2), 7))
                    CaldaRen.BYTEData(q + 80) = 0 'MEAs. zFUNC off
                    CaldaRen.BYTEData(q + 64) = 0 'SWEEP MODE OFF
                    CaldaRen.BYTEData(q + 56) = 0 'SOUR.y RANGE AUTO
                    CaldaRen.BYTEData(q + 8) = 0
                    CaldaRen.BYTEData(q + 16) = 1 'sweep step
                    CaldaRen.BYTEData(q + 48) = 0
                    CaldaRen.WORDData(q + 8) = 35768
                    CaldaRen.WORDData(q + 16) = 32768
                    CaldaRen.WORDData(q) = 32768 'int
                    CaldaRen.WORDData(q + 24) = 32768 'sour.x Range
                    CaldaRen.WORDData(q + 32) = 32768
                    CaldaRen.STRINGData(q + 100) = "1"
                    CaldaRen.STRINGData(q + 108) = "20"
                    CaldaRen.STRINGData(q + 116) = "20" 'sour.x subrange ends 1400 ,1600
                    CaldaRen.STRINGData(q + 124) = "2"
                    CaldaRen.STRINGData(q + 132) = "4" 'sour.x fine sweep
                    CaldaRen.STRINGData(q + 140) = "10" 'sour.x course sweep
                    CaldaRen.STRINGData(q + 148) = "0.01"
                    CaldaRen.STRINGData(q + 156) = "0.5"
                    CaldaRen.STRINGData(q + 164) = "0.5"
                Next q
            ' Programs 165 and 166 differ only in BYTEData(q), which is 0 here and 1 in 166. Both
            ' write 0 at q + 40 where their neighbours write 3, put 5 at q + 132, and keep 32768
            ' in all five word blocks.
            Case 165
                For q = 0 To 7
                    CaldaRen.BYTEData(q + 32) = 2
                    CaldaRen.BYTEData(q + 72) = 0 'MEAs. FUNC V
                    CaldaRen.BYTEData(q) = 0
                    ' This is the one byte at q + 40 among programs 141 to 166 that is not 3 or
                    ' computed.
                    CaldaRen.BYTEData(q + 40) = 0 'SOUR.y FUNC I
                    CaldaRen.BYTEData(q + 24) = 2
                    CaldaRen.BYTEData(q + 80) = 0 'MEAs. zFUNC off
                    CaldaRen.BYTEData(q + 64) = 0 'SWEEP MODE OFF
                    CaldaRen.BYTEData(q + 56) = 0 'SOUR.y RANGE AUTO
                    CaldaRen.BYTEData(q + 8) = 0
                    CaldaRen.BYTEData(q + 16) = 1 'sweep step
                    CaldaRen.BYTEData(q + 48) = 0
                    CaldaRen.WORDData(q + 8) = 32768
                    CaldaRen.WORDData(q + 16) = 32768
                    CaldaRen.WORDData(q) = 32768 'int
                    CaldaRen.WORDData(q + 24) = 32768 'sour.x Range
                    CaldaRen.WORDData(q + 32) = 32768
                    CaldaRen.STRINGData(q + 100) = "0.0"
                    CaldaRen.STRINGData(q + 108) = "20"
                    CaldaRen.STRINGData(q + 116) = "20" 'sour.x subrange ends 1400 ,1600
                    CaldaRen.STRINGData(q + 124) = "0.0"
                    CaldaRen.STRINGData(q + 132) = "5" 'sour.x fine sweep
                    CaldaRen.STRINGData(q + 140) = "10" 'sour.x course sweep
                    CaldaRen.STRINGData(q + 148) = "0.0"
                    CaldaRen.STRINGData(q + 156) = "0.5"
                    CaldaRen.STRINGData(q + 164) = "0.5"
                Next q
            Case 166
                For q = 0 To 7
                    CaldaRen.BYTEData(q + 32) = 2
                    CaldaRen.BYTEData(q + 72) = 0 'MEAs. FUNC V
                    CaldaRen.BYTEData(q) = 1
                    CaldaRen.BYTEData(q + 40) = 0 'SOUR.y FUNC I
                    CaldaRen.BYTEData(q + 24) = 2
                    CaldaRen.BYTEData(q + 80) = 0 'MEAs. zFUNC off
                    CaldaRen.BYTEData(q + 64) = 0 'SWEEP MODE OFF
                    CaldaRen.BYTEData(q + 56) = 0 'SOUR.y RANGE AUTO
                    CaldaRen.BYTEData(q + 8) = 0
                    CaldaRen.BYTEData(q + 16) = 1 'sweep step
                    CaldaRen.BYTEData(q + 48) = 0
                    CaldaRen.WORDData(q + 8) = 32768
                    CaldaRen.WORDData(q + 16) = 32768
                    CaldaRen.WORDData(q) = 32768 'int
                    CaldaRen.WORDData(q + 24) = 32768 'sour.x Range
                    CaldaRen.WORDData(q + 32) = 32768
                    CaldaRen.STRINGData(q + 100) = "0.0"
                    CaldaRen.STRINGData(q + 108) = "20"
                    CaldaRen.STRINGData(q + 116) = "20" 'sour.x subrange ends 1400 ,1600
                    CaldaRen.STRINGData(q + 124) = "0.0"
                    CaldaRen.STRINGData(q + 132) = "5" 'sour.x fine sweep
                    CaldaRen.STRINGData(q + 140) = "10" 'sour.x course sweep
                    CaldaRen.STRINGData(q + 148) = "0.0"
                    CaldaRen.STRINGData(q + 156) = "0.5"
                    CaldaRen.STRINGData(q + 164) = "0.5"
                Next q
            ' The only preset whose values change from slot to slot. Each byte block and three of
            ' the word blocks are computed from q, so the eight slots hold eight different
            ' settings. The strings are the same for every slot.
            Case 999
                For q = 0 To 7
                    ' The Min caps this block: slots 0 to 5 get their own number, and slots 6 and
                    ' 7 both get 5. The three Min(q, 3) blocks give 0, 1, 2, 3, 3, 3, 3, 3.
                    CaldaRen.BYTEData(q + 32) = CByte(Math.Min(q, 5))
                    CaldaRen.BYTEData(q + 72) = CByte(Math.Min(q, 3))
                    CaldaRen.BYTEData(q) = 0
                    CaldaRen.BYTEData(q + 40) = CByte(Math.Min(q, 3)) 'SOUR.y FUNC V
                    ' Slot 0 gets 2 and slot 5 gets 7; the Min holds slots 6 and 7 at 7 as well.
                    CaldaRen.BYTEData(q + 24) = CByte(Math.Min(q + 2, 7))
                    ' Alternates 0 and 1 by whether the slot number is odd, the same as the byte
                    ' at q + 48.
                    CaldaRen.BYTEData(q + 80) = CByte(q Mod 2)
                    CaldaRen.BYTEData(q + 64) = CByte(Math.Min(q, 3))
                    ' Multiples of nine, from 0 for slot 0 up to 63 for slot 7, so the product
                    ' always fits in a byte. Slot 3 gets 27.
                    CaldaRen.BYTEData(q + 56) = CByte(q * 9)
                    CaldaRen.BYTEData(q + 8) = CByte(q)
                    CaldaRen.BYTEData(q + 16) = CByte(q + 1)
                    CaldaRen.BYTEData(q + 48) = CByte(q Mod 2)
                    ' Each slot moves 1000 up from 33768, so slots 0 to 7 run from 33768 to 40768.
                    ' The next block runs down from 31768 to 24768, and the word at q + 24 climbs
                    ' in steps of 500 from 33368 to 36868.
                    CaldaRen.WORDData(q + 8) = 33768 + q * 1000
                    CaldaRen.WORDData(q + 16) = 31768 - q * 1000
                    CaldaRen.WORDData(q) = 32768 'int
                    CaldaRen.WORDData(q + 24) = 33368 + q * 500
                    CaldaRen.WORDData(q + 32) = 32768  'delta i
                    CaldaRen.STRINGData(q + 100) = "0.0" 'sour.x sweep begin
                    CaldaRen.STRINGData(q + 108) = "2" 'sour.x sweep end
                    CaldaRen.STRINGData(q + 116) = "4" 'sour.x sweep step
                    CaldaRen.STRINGData(q + 124) = "0" 'sour.y sweep begin 
                    CaldaRen.STRINGData(q + 132) = "0.5" 'sour.y sweep end
                    CaldaRen.STRINGData(q + 140) = "1" 'sour.y sweep step
                    CaldaRen.STRINGData(q + 148) = "0.1" 'sour.z sweep begin
                    CaldaRen.STRINGData(q + 156) = "0.5" 'sour.z sweep end 
                    CaldaRen.STRINGData(q + 164) = "0.5" 'sour.z sweep step
                Next q
            ' A number that no branch matches only raises a message box. The tables keep their
            ' previous contents, and the caller gets no other sign that no preset was loaded.
            Case Else
                MsgBox("No Program")
        End Select
    End Sub

End Class
