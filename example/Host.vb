''' <summary>
''' Does the host drawing program's part: starts ProjectPanel with an exchange file, keeps a message
''' loop while its windows live, and prints the exchange file that a Place leaves.
''' Usage: Example [exchange file]; without one, a new temp file is used.
''' </summary>
Module Host
    <STAThread>
    Sub Main(ByVal args() As String)
        Dim exchangeFile As String = If(args.Length > 0, args(0), Path.GetTempFileName())
        Call New PBSPC.cProjectPanel().LaunchPanelBuilder(exchangeFile, "BELSARIX")
        ' While the designer is open the project window is hidden and waits for it (PrintPreview).
        ' The loop goes on while a window is shown: a print preview can leave a hidden form open.
        Do While Application.OpenForms.Cast(Of Form)().Any(Function(f) f.Visible) OrElse PBSPC.cPanelBuilder.PrintPreview
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        If File.Exists(exchangeFile) Then
            Console.Write(File.ReadAllText(exchangeFile))
        Else
            Console.WriteLine("No exchange file.")
        End If
    End Sub
End Module
