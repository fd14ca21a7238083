' Stand-in for the program's setup, which the stand-in update server hands out as
' <app name>Setup.exe. It installs nothing: it only records that it ran, in StubSetup.log in the
' user's home folder.
Module StubSetup
    Sub Main(args() As String)
        Dim entry As String = Now.ToString("yyyy-MM-dd HH:mm:ss") & " setup ran from " & Reflection.Assembly.GetExecutingAssembly().Location
        Console.WriteLine(entry)
        IO.File.AppendAllText(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "StubSetup.log"), entry & vbLf)
    End Sub
End Module
