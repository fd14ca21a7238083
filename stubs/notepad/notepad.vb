' Stand-in for Windows' notepad.exe, which this machine lacks: the program opens a saved text file
' with "notepad.exe file". It records the file it was given, with its first line, in notepad.log
' in the user's home folder, and prints them.
Module Notepad
    Sub Main(args() As String)
        Dim file_name As String = String.Join(" ", args).Trim(""""c)
        Dim first_line As String = If(IO.File.Exists(file_name), IO.File.ReadLines(file_name).FirstOrDefault(), "(no such file)")
        Dim entry As String = file_name & vbTab & first_line
        Console.WriteLine(entry)
        IO.File.AppendAllText(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "notepad.log"), entry & vbLf)
    End Sub
End Module
