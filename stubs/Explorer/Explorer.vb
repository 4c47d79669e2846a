' Stand-in for Windows' Explorer.exe: it opens no window and records each command line it was
' given (such as /select,"C:\photo.jpg") as one line of Explorer.log beside itself.
Module Explorer

    Sub Main()
        IO.File.AppendAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Explorer.log"), Command() & Environment.NewLine)
    End Sub

End Module
