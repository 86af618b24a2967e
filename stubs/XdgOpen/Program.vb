' Stands in for the desktop opener xdg-open: each call's arguments go on one line of $HOME/xdg-open.log.
Module Program
    Function Main(args As String()) As Integer
        IO.File.AppendAllText(IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "xdg-open.log"), String.Join(" ", args) & vbLf)
        Return 0
    End Function
End Module
