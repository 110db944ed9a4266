' At startup, finds the command-line argument beginning with "/input=" and, if its value contains
' a semicolon, stores the trimmed text before the first semicolon in Variabili.AutoStart.
Namespace My
    
    Partial Friend Class MyApplication
        
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            ' Funzione lettura parametri da linea di comando.
            ParseCommandLineArgs()
        End Sub

        Private Sub ParseCommandLineArgs()
            Dim CommandLine As String = "/input="
            Dim Value As String = ""

            For Each Cmd As String In My.Application.CommandLineArgs
                ' The prefix match ignores case because the argument is lowercased. The last
                ' matching argument wins, since Value is overwritten each time.
                If Cmd.ToLower.StartsWith(CommandLine) Then
                    ' Removes from the unlowered argument, so "/INPUT=Abc;x" yields "Abc;x", and
                    ' AutoStart becomes "Abc".
                    Value = (Cmd.Remove(0, CommandLine.Length))
                End If
            Next

            If (Value = "") Then
                Exit Sub
            End If

            ' A value without a semicolon leaves AutoStart unchanged.
            If (Value.Contains(";") = True) Then
                Dim SplitString As String() = Value.Trim().Split(";"c)
                Variabili.AutoStart = SplitString(0).Trim()
            End If
        End Sub

        Private Sub MyApplication_UnhandledException(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
        End Sub
    End Class
End Namespace
