''' <summary>
''' Base of the tools that hand their work to an external program.
''' </summary>
Public Class GISTools

    ''' <summary>
    ''' Runs the program in lOptions.TempDir and waits for it. Under Mono a .exe is a .NET program,
    ''' started through mono.
    ''' </summary>
    Public Sub RunExternalProgram(ByVal ProgramPath As String)
        Dim Info As New ProcessStartInfo(ProgramPath)
        If Type.GetType("Mono.Runtime") IsNot Nothing Then
            Info = New ProcessStartInfo("mono", """" & ProgramPath & """")
        End If
        Info.WorkingDirectory = PelleDex.lOptions.TempDir
        Info.UseShellExecute = False

        Me.LabelProgress.Text = "Running " & IO.Path.GetFileName(ProgramPath)
        Me.LabelProgress.Refresh()
        Dim Program As Process = Process.Start(Info)
        Program.WaitForExit()
        Me.LabelProgress.Text = "Finished"
    End Sub

End Class
