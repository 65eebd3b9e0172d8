''' <summary>
''' Places the tools use: the folder for their work files, and the external programs beside
''' PelleDex.exe.
''' </summary>
Module lOptions

    Public TempDir As String = IO.Path.GetTempPath.TrimEnd("\"c, "/"c)

    Public BradavoBasinDelineator As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(lOptions).Assembly.Location), "BasinDelineator.exe")

End Module
