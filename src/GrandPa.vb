' Entry module for a Windows Forms program that mails status messages and works with a capture
' camera and sound files, holding the global state and Win32 declarations its forms share. Main
' ends at once if another copy of the process is running. It then sets MyPath and SoundPath, and
' SyokaiCheck depends on both being set first. SyokaiCheck seeds the registry and the data
' folders, and RegCheck sets the registration flag. Main then shows the splash, runs the main form
' until it closes, and calls DataSave to write the mail settings back to the registry.
Option Strict Off
Option Explicit On

Module GrandPa

    ''' <summary>
    ''' Command codes for the wCommand argument of WinHelpByStr.
    ''' </summary>
    Public Const HELP_QUIT As Short = &H2s
    Public Const HELP_INDEX As Short = &H3s
    Public Const HELP_HELPONHELP As Short = &H4s
    Public Const HELP_CONTEXTPOPUP As Integer = &H8
    Public Const HELP_KEY As Short = &H101s
    Public Const HELP_COMMAND As Integer = &H102
    Public Const HELP_FINDER As Short = &HBs
    Public Const HELP_CONTENTS As Integer = &H3
    '[ MODULE GLOBAL DECLARATIONS ]

    '-------------------------------------------------------------------------
    Public hHwnd As Integer
    ''' <summary>
    ''' RegMode and RegName are set only by RegCheck, and RegName takes the stored UID only when a
    ''' registration code matches.
    ''' </summary>
    Public RegMode As Boolean
    Public RegName As String
    Public OverDue As Boolean
    Public RegDate As Date
    Public Nen As String
    Public Tsuki As String
    Public Nichi As String
    Public Ji As String
    Public Hun As String
    Public Byo As String

    ''' <summary>
    ''' Mail settings shared with the forms; DataSave writes each one to the registry under
    ''' Software\GrandPa when the program ends.
    ''' </summary>
    Public MailAddr As String
    Public SMTP As String
    Public POP3 As String
    Public Acct As String
    Public PWD As String
    Public ReceiveAddr As String
    Public ReceiveSubject As String
    Public ReceiveContents As String

    Public Const Subject As String = "元気じゃよ"
    Public Const Body As String = "わしゃ、元気じゃ。" & vbCrLf & "安心せい。"
    Public Const Subject2 As String = "元気じゃよ（タイマ送信）"
    Public Const Body2 As String = "タイマ送信です。" & vbCrLf & "元気な姿、確認して下さい。"

    '-------------------------------------------------------------------------
    Declare Function WinHelpByStr Lib "user32" Alias "WinHelpA" (ByVal hwnd As Integer, ByVal lpHelpFile As String, ByVal wCommand As Integer, ByRef dwData As String) As Integer

    Public Declare Sub Sleep Lib "kernel32" (ByVal dwMilliseconds As Integer)
    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Object) As Integer

    Public Declare Function SetWindowPos Lib "user32" (ByVal hwnd As Integer, ByVal hWndInsertAfter As Integer, ByVal x As Integer, ByVal y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer

    ''' <summary>
    ''' Flags for SetWindowPos; combining SWP_NOMOVE and SWP_NOSIZE lets a call change only the
    ''' z-order and keep position and size.
    ''' </summary>
    Public Const HWND_BOTTOM As Short = 1
    Public Const SWP_NOMOVE As Short = 2
    Public Const SWP_NOSIZE As Short = 1
    Public Const SWP_NOZORDER As Short = 4
    ' Windows API
    Public Const WS_CHILD As Integer = &H40000000
    Public Const WS_VISIBLE As Integer = &H10000000

    ''' <summary>
    ''' Capture messages are offsets from WM_USER (&amp;H400), so WM_CAP_DRIVER_CONNECT is &amp;H40A
    ''' and WM_CAP_SET_PREVIEW is &amp;H432.
    ''' </summary>
    Public Const WM_CAP As Short = &H400s
    Public Const WM_CAP_DRIVER_CONNECT As Integer = WM_CAP + 10
    Public Const WM_CAP_DRIVER_DISCONNECT As Integer = WM_CAP + 11
    Public Const WM_CAP_EDIT_COPY As Integer = WM_CAP + 30
    Public Const WM_CAP_SET_PREVIEW As Integer = WM_CAP + 50
    Public Const WM_CAP_SET_PREVIEWRATE As Integer = WM_CAP + 52
    Public Const WM_CAP_SET_SCALE As Integer = WM_CAP + 53

    Public Declare Function DestroyWindow Lib "user32" (ByVal hndw As Integer) As Boolean
    ''' <summary>
    ''' Returns the handle of a new capture window, or zero on failure; WS_CHILD Or WS_VISIBLE makes
    ''' it a visible child of hWndParent.
    ''' </summary>
    Public Declare Function capCreateCaptureWindowA Lib "avicap32.dll" (ByVal lpszWindowName As String, ByVal dwStyle As Integer, ByVal x As Integer, ByVal y As Integer, ByVal nWidth As Integer, ByVal nHeight As Short, ByVal hWndParent As Integer, ByVal nID As Integer) As Integer

    ''' <summary>
    ''' Fills the caller-sized name and version buffers for driver index wDriver, and returns False
    ''' when no driver exists at that index.
    ''' </summary>
    Public Declare Function capGetDriverDescriptionA Lib "avicap32.dll" (ByVal wDriver As Short, ByVal lpszName As String, ByVal cbName As Integer, ByVal lpszVer As String, ByVal cbVer As Integer) As Boolean

    Public TargetCam As Integer
    Public CamCount As Integer
    Public JpgName As String
    Public MyPath As String
    Public bobj As Object
    Public LastDateTime As Date
    Public CurrentDateTime As Date
    Public TimerEnable As Boolean
    Public iDevice As Integer = 0
    Public PrintData As String
    Public TimeValue As Integer
    Public TimeJpgName As String
    ''' <summary>
    ''' Ten codes, indexes 0 to 9, that RegCheck compares against the stored Y1 value.
    ''' </summary>
    Public RegCode(9) As Integer


    ''' <summary>
    ''' With SND_SYNC the call blocks until the sound ends; with SND_NODEFAULT a missing file plays
    ''' nothing instead of the system default sound.
    ''' </summary>
    Declare Function sndPlaySound Lib "winmm.dll" Alias "sndPlaySoundA" (ByVal lpszSoundName As String, ByVal uFlags As Integer) As Integer
    Public Const SND_SYNC As Short = &H0s  ' play synchronously (default) 
    Public Const SND_NODEFAULT As Short = &H2s ' don't use default sound
    Public SoundPlay As String
    Public WavPath As String
    Public SoundRtn As Integer
    Public SoundPath As String
    Public SoundFile As String
    Public SoundFileWk As String


    ''' <summary>
    ''' GetProcessesByName includes this process, so a UBound of 0 means it is the only copy
    ''' running; any other result shows the message and ends the program.
    ''' </summary>
    Public Sub main()
        '2015/08/23 Change Start
        If UBound(Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)) <> 0 Then
            '2015/08/23 Change End
            MsgBox("GrandPaは既に起動されています。(M001)", MsgBoxStyle.OkOnly, "愛ショット Grand Pa!!")
            End
        End If

        '2016/06/26 Change Start
        MyPath = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\GrandPa"

        '2016/06/26 Change End
        SoundPath = MyPath & "\GrandPaSound"

        '---------------------------------------------------------------
        SyokaiCheck()
        ' Runs after SyokaiCheck, so the registry key already exists when UID and Y1 are read.
        RegCheck()
        ' No message loop runs yet: DoEvents lets the window system show the splash, and Refresh
        ' paints it at once. Sleep then blocks this thread for the 0.7 seconds the splash stays up.
        frmSplash.Show()
        Application.DoEvents()
        frmSplash.Refresh()
        '2018/02/26 Added Start
        Dim g As New frmGrandPa
        '2018/02/26 Added End
        Sleep(700) '0.7 sec を表示
        ' The main form was created before the Sleep, so its construction time overlaps the splash
        ' display; the splash closes before Application.Run takes over the message loop.
        frmSplash.Close()

        '2018/02/26 Added Start
        Application.Run(g)
        '2018/02/26 Added End

        DataSave()

    End Sub

    ''' <summary>
    ''' First-run setup that can run on every start: each step checks first and writes only what is
    ''' missing, except that LastDateTime is moved forward.
    ''' </summary>
    Private Sub SyokaiCheck()
        Dim sUstr As String
        Dim i As Integer
        Dim RegFlg As Boolean
        'Reg CHECK
        sUstr = RegAccess.GetReg("Software\GrandPa", "InitialDone")
        ' InitialDone is written only when it is not already "Yes"; the result of SetReg is not
        ' checked.
        If sUstr <> "Yes" Then
            RegFlg = RegAccess.SetReg("Software\GrandPa", "InitialDone", "Yes")
        End If
        '2016/06/26 Added Start
        If Not System.IO.Directory.Exists(SoundPath) Then

            'フォルダが存在しない場合、フォルダを生成する
            My.Computer.FileSystem.CopyDirectory(Application.StartupPath & "\GrandPaSound", SoundPath)
        End If
        ' The work folder is created empty, while the sound folder is first copied whole from the
        ' install folder.
        If Not System.IO.Directory.Exists(MyPath & "\GrandPaWork") Then

            'フォルダが存在しない場合、フォルダを生成する
            System.IO.Directory.CreateDirectory(MyPath & "\GrandPaWork")
        End If

        Dim sFiles As String()
        Dim sFileCount As Integer
        Dim sFileName As String
        Dim sFileInfo As IO.DirectoryInfo


        ' Searches subfolders too, but each file is copied flat into SoundPath by its name alone.
        ' Files already there are kept, so when two share a name, only the first one found is
        ' copied.
        sFiles = System.IO.Directory.GetFiles(Application.StartupPath & "\GrandPaSound", "*.wav", System.IO.SearchOption.AllDirectories)

        sFileCount = sFiles.Length

        If sFileCount > 0 Then
            ' The loop counts from 1, so i - 1 indexes the zero-based array.
            For i = 1 To sFileCount
                ' DirectoryInfo serves here only to take Name, the last segment of the file path.
                sFileInfo = New System.IO.DirectoryInfo(sFiles(i - 1))
                sFileName = sFileInfo.Name
                If Not System.IO.File.Exists(MyPath & "\GrandPaSound\" & sFileName) Then
                    System.IO.File.Copy(sFiles(i - 1), MyPath & "\GrandPaSound\" & sFileName, True)
                End If
            Next i

        End If
        '2016/06/26 Added End

        '最後に感じた時間を初期化する。
        sUstr = RegAccess.GetReg("Software\GrandPa", "LastDateTime")
        ' The value is written with "G" in the current culture and read back with DateTime.Parse;
        ' a value that does not parse throws out of main.
        If sUstr <> "" Then
            LastDateTime = DateTime.Parse(sUstr)
            ' A stored time earlier than now is moved up to now and saved, so after start-up
            ' LastDateTime is never before the start time; a stored time later than now is kept as
            ' it is.
            If LastDateTime < Now() Then
                LastDateTime = Now()
                '2016/06/26 Change Start
                sUstr = LastDateTime.ToString("G")
                '2016/06/26 Change End
                RegFlg = RegAccess.SetReg("Software\GrandPa", "LastDateTime", sUstr)
            End If
        Else
            '2016/06/26 Change Start
            sUstr = Now.ToString("G")
            '2016/06/26 Change End
            LastDateTime = Now()
            ' With nothing stored, the start time becomes both the value in memory and the value
            ' in the registry.
            RegFlg = RegAccess.SetReg("Software\GrandPa", "LastDateTime", sUstr)
        End If

    End Sub

    ''' <summary>
    ''' Registered when Y1 is the code that frmReg stores for one of RegCode(0) to RegCode(9).
    ''' </summary>
    Private Sub RegCheck()
        Dim sUid As String
        Dim sY1 As String
        Dim i As Integer

        sUid = RegAccess.GetReg("Software\GrandPa", "UID")
        sY1 = RegAccess.GetReg("Software\GrandPa", "Y1")
        RegMode = False
        For i = 0 To 9
            ' The code is subtracted from 100000000 and padded to eight digits, so a code of
            ' 12345678 must be stored as "87654322". The loop stops at the first match; with no
            ' match, RegMode stays False.
            If sY1 = Format(100000000 - RegCode(i), "00000000") Then
                RegMode = True
                RegName = sUid
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs after the main window has closed. It writes each setting as the main window left it,
    ''' empty strings included; the password is stored protected for the current user.
    ''' </summary>
    Private Sub DataSave()
        Dim WkFlg As Boolean

        WkFlg = RegAccess.SetReg("Software\GrandPa", "MailAddr", MailAddr)
        WkFlg = RegAccess.SetReg("Software\GrandPa", "SMTP", SMTP)
        WkFlg = RegAccess.SetReg("Software\GrandPa", "POP3", POP3)
        WkFlg = RegAccess.SetReg("Software\GrandPa", "Acct", Acct)
        ' The password is encrypted with DPAPI in CurrentUser scope and no entropy, then
        ' Base64-encoded so it can be stored as a string. To read it back, decode the Base64, call
        ' Unprotect with Nothing as the entropy under the same Windows user, and then decode the
        ' bytes as UTF-8.
        WkFlg = RegAccess.SetReg("Software\GrandPa", "PWD", Convert.ToBase64String(ProtectedData.Protect(Encoding.UTF8.GetBytes(PWD), Nothing, DataProtectionScope.CurrentUser)))
        WkFlg = RegAccess.SetReg("Software\GrandPa", "ReceiveSubject", ReceiveSubject)
        WkFlg = RegAccess.SetReg("Software\GrandPa", "ReceiveContents", ReceiveContents)
        WkFlg = RegAccess.SetReg("Software\GrandPa", "ReceiveAddr", ReceiveAddr)

    End Sub

End Module
