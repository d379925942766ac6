''' <summary>
''' Checks the presets that Instrument.LoadData puts into CaldaRen's arrays. Program 5 fills every
''' channel the same way, and an unknown program only reports "No Program".
''' </summary>
Public Class InstrumentTests
    <Fact>
    Public Sub ProgramFiveLoadsItsPresetIntoEveryChannel()
        Ui.Run(Sub() Instrument.LoadData(5))
        ' For q from 0 to 7, the checks cover all eight channels in byte rows 1 and 9, the offset
        ' words and strings 100 and 164.
        For q = 0 To 7
            Assert.Equal(2, CInt(CaldaRen.BYTEData(q + 8)))
            Assert.Equal(1, CInt(CaldaRen.BYTEData(q + 72)))
            Assert.Equal(34768, CaldaRen.WORDData(q))
            Assert.Equal("0.010", CaldaRen.STRINGData(q + 100))
            Assert.Equal("0.5", CaldaRen.STRINGData(q + 164))
        Next
    End Sub

    <Fact>
    Public Sub AnUnknownProgramSaysSoAndChangesNothing()
        Ui.Run(Sub()
                   ' Program 0 is loaded first and the messages are cleared, so the values and
                   ' message checked afterwards show what program 500 did.
                   Instrument.LoadData(0)
                   Ui.Clear()
                   Instrument.LoadData(500)
               End Sub)
        Assert.Equal({"No Program"}, Ui.Messages.ToArray())
        Assert.Equal(32768, CaldaRen.WORDData(0))
        Assert.Equal("0.001", CaldaRen.STRINGData(100))
    End Sub
End Class
