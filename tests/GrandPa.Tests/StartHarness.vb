''' <summary>
''' The entry point that StartTests runs as its own process, so that GrandPaSound lies beside the
''' running program as it does beside GrandPa.exe. It starts the program through main, prints
''' whether registration is offered and what the MailAddr and PWD boxes show, types args(0) and
''' args(1) there and closes the main window; then it prints InitialDone and the stored PWD.
''' </summary>
Module StartHarness

    Sub Main(ByVal args() As String)
        Drive(Sub() Global.GrandPa.GrandPa.main(),
              Sub(Window)
                  Dim Main As frmGrandPa = CType(Window, frmGrandPa)
                  Console.Write(Main.cmdReg.Enabled & "|" & Main.txtMailAddr.Text & "|" & Main.txtPWD.Text & "|")
                  If args.Length > 0 Then
                      Main.txtMailAddr.Text = args(0)
                      Main.txtPWD.Text = args(1)
                  End If
                  Main.Close()
              End Sub)
        Console.Write(GetReg("Software\GrandPa", "InitialDone") & "|" & GetReg("Software\GrandPa", "PWD"))
    End Sub

End Module
