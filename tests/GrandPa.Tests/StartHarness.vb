''' <summary>
''' The entry point that StartTests runs as its own process, so that GrandPaSound lies beside the
''' running program as it does beside GrandPa.exe. It starts the program through main, prints
''' whether registration is offered and what the MailAddr box shows, types args(0) there and
''' closes the main window; then it prints InitialDone as main left it.
''' </summary>
Module StartHarness

    Sub Main(ByVal args() As String)
        Drive(Sub() Global.GrandPa.GrandPa.main(),
              Sub(Window)
                  Dim Main As frmGrandPa = CType(Window, frmGrandPa)
                  Console.Write(Main.cmdReg.Enabled & "|" & Main.txtMailAddr.Text & "|")
                  If args.Length > 0 Then Main.txtMailAddr.Text = args(0)
                  Main.Close()
              End Sub)
        Console.Write(GetReg("Software\GrandPa", "InitialDone"))
    End Sub

End Module
