' Stand-in for Windows' cmd.exe, which this machine does not have. It takes only the command line
' the program passes, /c msg USER TEXT...: it writes TEXT (the rest of the arguments, as one line)
' to standard error, where Windows would show the message, and exits 0. Any other command line
' exits 1. ./start puts it on the program's PATH as cmd.
Public Module Cmd

    Function Main(ByVal args() As String) As Integer
        If args.Length < 4 OrElse LCase(args(0)) <> "/c" OrElse LCase(args(1)) <> "msg" Then Return 1
        Console.Error.WriteLine(String.Join(" ", args, 3, args.Length - 3))
        Return 0
    End Function

End Module
