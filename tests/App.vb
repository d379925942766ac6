Imports System.Reflection
Imports Model3800.My.MyProject

''' <summary>
''' The program as its user has it: started as My.MyApplication starts it, by showing its main
''' form, on the test's UI thread.
''' </summary>
Friend Module App
    ''' <summary>
    ''' Starts the program anew, as a new process of it would start: none of its forms yet and its
    ''' module state as declared; then its main form is shown, with the instrument attached or not.
    ''' </summary>
    Friend Sub Start(Optional ByVal attached As Boolean = True)
        Ui.Run(Sub()
                   ' The main form goes last: its children and dialogs still reach it as they go.
                   For Each field In Forms.GetType().GetFields().Where(Function(f) GetType(Form).IsAssignableFrom(f.FieldType)).OrderBy(Function(f) f.Name = "m_frmMain")
                       Dim form = CType(field.GetValue(Forms), Form)
                       If form IsNot Nothing Then form.Dispose()
                       field.SetValue(Forms, Nothing)
                   Next
                   GetType(CaldaRen).TypeInitializer.Invoke(Nothing, Nothing)
                   ' Its user has set the instrument to computer control.
                   Device.SetByte(197, 1)
                   Environment.SetEnvironmentVariable("MODEL3800_NO_DEVICE", If(attached, Nothing, "1"))
                   Ui.Clear()
                   Forms.frmMain.Show()
                   Environment.SetEnvironmentVariable("MODEL3800_NO_DEVICE", Nothing)
               End Sub)
    End Sub

    ''' <summary>A control of the panel, or of the given form, by name.</summary>
    Friend Function Find(Of T As Control)(ByVal name As String, Optional ByVal form As Form = Nothing) As T
        Return DirectCast(If(form, Forms.frmPanel).Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>
    ''' Starts the program anew against the instrument as it is when switched on.
    ''' </summary>
    Friend Sub Connected()
        Device.Reset()
        Start()
        Ui.Clear()
    End Sub
End Module
