Imports System
Imports Microsoft.Win32

Public Class frmReg
    Structure CurrentDate
        Public Day As String
        Public Month As String
        Public Year As String
    End Structure
    Public TrialPeriod As Integer = 10
    Public BuyNowURL As String = "http://www.WelroNex.example/Products/TrackSkull/"
    Public RegSubKeyName As String = "Microsoft\\Windows\\CurrentVersion\\Software\\llukskcartwen"
    Public RegSubKeyCMP As String = "Microsoft\\Windows\\CurrentVersion\\Software\\llukskcartwen"
    Dim key As Encryption.Data = New Encryption.Data("R@%A!N#D")
    Public SilentStart As Boolean = False
    Public SupportMe As Boolean = False
    Public CreateKeys As Boolean = True
    Public EncryptKeys As Boolean = True
    Sub LoadProgramUnreg(DaysUsed As String)
        frmMain.ShowDialog()
        Application.Exit()
        Exit Sub
    End Sub
    Sub LoadProgramReg(ByVal UserName As String, ByVal SerialNumber As String)
        ' SerialNumber must have at least 10 characters or the third Insert throws.
        SerialNumber = SerialNumber.Insert(4, "-")
        SerialNumber = SerialNumber.Insert(8, "-")
        SerialNumber = SerialNumber.Insert(12, "-")
        frmMain.ShowDialog()
        Application.Exit()
        Exit Sub
    End Sub
    ''' <summary>
    ''' These match the designer position and size of TrialPeriodDisplay. FillBar lays both bars out
    ''' from them.
    ''' </summary>
    Public ProgressBarStartingX As Integer = 8
    Public ProgressBarStartingY As Integer = 120
    Public ProgressBarWidth As Integer = 624
    Public ProgressBarHeight As Integer = 32

    Public hash As New Encryption.Hash(Encryption.Hash.Provider.SHA512)
    Public InTrial As Boolean = True
    Public FullVersion As Boolean = False
    Public UsedTrialDays As String = ""

    Public RN As String = "" 'The registration name
    Public RC As String = "" 'The registration code

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        '' This is the top-level 'user' thread exceptions handler
        Dim th = New clsThreadExceptionHandler
        ' Registered in the constructor so exceptions from Load onward are caught.
        AddHandler Application.ThreadException, AddressOf th.ThreadException

        'Add this event handler to handle non GUI thread exceptions.
        '(Some events count as GUI threads!)  e.g. ResizeEnd
        ' This handles/catches exceptions that are not dealt with elsewhere
        Dim uex As AppDomain = AppDomain.CurrentDomain
        AddHandler uex.UnhandledException, AddressOf th.UnhandledException

    End Sub

    Sub FillBar(ByVal DaysUsed As Integer, ByVal TotalDays As Integer)
        If TotalDays < 0 Then
            MsgBox("An error has occurred!" & vbCr & vbCr & "The author has alloted you a trial period less than zero days, which is impossible. Please contact the author and tell him/her of this error.")
            Application.Exit()
        End If
        ' With no days left, the used bar takes the whole width and the remaining bar is hidden.
        If DaysUsed > TotalDays Then
            TrialText.Text = "Your trial has expired!"
            UsedTrialBar.Size = New System.Drawing.Size(ProgressBarWidth, ProgressBarHeight)
            UsedTrialBar.Location = New System.Drawing.Point(ProgressBarStartingX, ProgressBarStartingY)
            TrialPeriodDisplay.Visible = False
            Exit Sub
        End If
        ' With TotalDays of 0, a DaysUsed of 0 exits here before any division by zero.
        If DaysUsed = TotalDays Then
            TrialText.Text = "Your trial has expired!"
            UsedTrialBar.Size = New System.Drawing.Size(ProgressBarWidth, ProgressBarHeight)
            UsedTrialBar.Location = New System.Drawing.Point(ProgressBarStartingX, ProgressBarStartingY)
            TrialPeriodDisplay.Visible = False
            Exit Sub
        End If
        Dim DaysLeft As Double = DaysUsed / TotalDays
        ' Example: 624 px over 10 days with 3 used gives 187.2 px elapsed, converted to 187.
        ' Remaining is 436.8, converted to 437. The used bar starts at 8 + 436.8, converted to
        ' 445, so it grows from the right.
        Dim NewTrialPeriodDisplaySize As Integer = ProgressBarWidth - (ProgressBarWidth / TotalDays * DaysUsed)
        Dim NewTrialPeriodDisplayStartX As Integer = ProgressBarStartingX
        TrialPeriodDisplay.Size = New System.Drawing.Size(NewTrialPeriodDisplaySize, ProgressBarHeight)
        TrialText.Text = "You have " & (TotalDays - DaysUsed) & " days remaining in your free trial period."
        Dim NewTrialElapsedSize As Integer = ProgressBarWidth / TotalDays * DaysUsed
        Dim NewTrialElapsedStartX As Integer = ProgressBarStartingX + (ProgressBarWidth - (ProgressBarWidth / TotalDays * DaysUsed))
        UsedTrialBar.Size = New System.Drawing.Size(NewTrialElapsedSize, ProgressBarHeight)
        UsedTrialBar.Location = New System.Drawing.Point(NewTrialElapsedStartX, ProgressBarStartingY)
    End Sub
    Sub CreateRegKeys()
        Dim Reg As RegistryKey
        Dim RegCreate As RegistryKey
        Dim TD As CurrentDate
        Try
            TD.Day = DateTime.Now.Day
            TD.Month = DateTime.Now.Month
            TD.Year = DateTime.Now.Year
            If EncryptKeys = True Then
                TD.Day = Encrypt(TD.Day)
                TD.Month = Encrypt(TD.Month)
                TD.Year = Encrypt(TD.Year)
            End If
            Reg = Registry.CurrentUser.OpenSubKey("Software", True)
            RegCreate = Reg.CreateSubKey(RegSubKeyName)
            ' The date is split across decoy value names: day in "UserSettings", month in
            ' "OperatingSystem", year in "GUID". Form1_Load reads the same names.
            RegCreate.SetValue("UserSettings", TD.Day)
            RegCreate.SetValue("OperatingSystem", TD.Month)
            RegCreate.SetValue("GUID", TD.Year)
            RegCreate.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Function DiffDate(ByVal OrigDay As String, ByVal OrigMonth As String, ByVal OrigYear As String) As Long
        Dim OriginalDate As Date
        Dim CurrentDate As Date
        Dim DayCount As Long
        Try
            ' The date string is parsed with the current culture. Any failure returns 0, so an
            ' unreadable stored date counts as no days used.
            OriginalDate = CDate(OrigMonth & "/" & OrigDay & "/" & OrigYear)
            CurrentDate = DateTime.Now
            DayCount = DateDiff(DateInterval.Day, OriginalDate, CurrentDate, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
            Return DayCount
        Catch
            Return 0
        End Try
    End Function

    Function Encrypt(ByVal text As String) As String

        Dim aes As New Encryption.Symmetric(Encryption.Symmetric.Provider.Rijndael, True)

        Dim message As New Encryption.Data(text)


        Dim encrypted As Encryption.Data = aes.Encrypt(message, key)


        Return encrypted.ToHex()


    End Function
    ''' <summary>
    ''' Returns "" on any failure, so corrupt or missing data reads as empty.
    ''' </summary>
    Function Decrypt(ByVal hexstream As String) As String
        Dim DecryptString As String = ""

        Try
            Dim aes As New Encryption.Symmetric(
Encryption.Symmetric.Provider.Rijndael, True)


            Dim encrypted As New Encryption.Data()


            encrypted.Hex = hexstream


            Dim decrypted As Encryption.Data = aes.Decrypt(encrypted, key)
            DecryptString = decrypted.ToString()
        Catch

        End Try


        Return DecryptString


    End Function

    ''' <summary>
    ''' Uses the key from dlgReg.skey, not the class key, for the registration values.
    ''' </summary>
    Function DecryptU(ByVal hexstream As String) As String
        Dim DecryptString As String = ""


        Try
            Dim skey As New dlgReg
            Dim key As Encryption.Data = skey.skey
            Dim aes As New Encryption.Symmetric(
Encryption.Symmetric.Provider.Rijndael, True)

            Dim encrypted As New Encryption.Data()


            encrypted.Hex = hexstream


            Dim decrypted As Encryption.Data = aes.Decrypt(encrypted, key)
            DecryptString = decrypted.ToString()
        Catch

        End Try

        Return DecryptString


    End Function

    Function EncryptU(ByVal text As String) As String
        Dim skey As New dlgReg


        Dim aes As New Encryption.Symmetric(Encryption.Symmetric.Provider.Rijndael, True)

        Dim message As New Encryption.Data(text)


        Dim encrypted As Encryption.Data = aes.Encrypt(message, skey.skey)


        Return encrypted.ToHex()


    End Function

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim RegKeyError As Boolean = True
        Dim MadeKeys As Boolean = False
        Dim firstdate, operatingsystem, guid, Userid, LocalPath, CompID, Enable As String
        Dim RegKey As RegistryKey
        Dim NewRegKey As RegistryKey

        ' CreateSubKey makes sure the key exists so the read-only OpenSubKey below does not return
        ' Nothing.
        NewRegKey = Registry.CurrentUser.OpenSubKey("Software", True)
        RegKey = NewRegKey.CreateSubKey(RegSubKeyName)
        RegKey = Registry.CurrentUser.OpenSubKey("Software\\" & RegSubKeyName)
        firstdate = RegKey.GetValue("UserSettings", "").ToString
        ' The month is stored under "OperatingSystem"; read it under that exact name, since
        ' value names are case-sensitive on some platforms.
        operatingsystem = RegKey.GetValue("OperatingSystem", "").ToString
        guid = RegKey.GetValue("GUID", "").ToString
        Userid = RegKey.GetValue("USERID", "").ToString
        LocalPath = RegKey.GetValue("LOCALPATH", "").ToString
        CompID = RegKey.GetValue("CompID", "").ToString
        Enable = RegKey.GetValue("Enable", "").ToString
        RegKey.Close()

        'Detect wether the registration keys need to be created
        Select Case CreateKeys
            Case True
                ' On a first run the keys hold today's date. Without CreateKeys, a missing date is
                ' treated as tampering.
                If firstdate = "" Then CreateRegKeys()
            Case False
                If firstdate = "" Then
                    MsgBox("The registration information has been tampered with, and the program has been shut down.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Tamper Error!")
                    Application.Exit()
                    Exit Sub
                End If
        End Select

        If EncryptKeys = True Then
            firstdate = Decrypt(firstdate)
            operatingsystem = Decrypt(operatingsystem)
            guid = Decrypt(guid)
        End If

        ' Only whether this parse throws matters. Where the culture reads day first, "10/31/2009"
        ' fails, so day and month are swapped to keep DiffDate's month/day/year order right.
        Try
            Dim CheckNewDateStyle As Integer = DateTime.Compare(DateTime.Now, DateTime.Parse("10/31/2009"))
        Catch ex As Exception
            'There is a problem with the OS set to the US standard date format (Jan it comes up as June, day and month are switched)
            'For the Brazilian date format (Jan comes up as Jan, day and month are in the correct format, day/month/year)
            Dim temp As Integer = CInt(firstdate)
            firstdate = operatingsystem
            operatingsystem = CStr(temp)
        End Try
        UsedTrialDays = DiffDate(firstdate, operatingsystem, guid)
        FillBar(DiffDate(firstdate, operatingsystem, guid), TrialPeriod)
        ' Once "Enable" is "1" the lockout persists across runs. Enable was read before this
        ' write, so the warning appears from the next start.
        If DiffDate(firstdate, operatingsystem, guid) > TrialPeriod Then
            unregbutton.Enabled = False
            InTrial = False
            NewRegKey = Registry.CurrentUser.OpenSubKey("Software", True)
            RegKey = NewRegKey.CreateSubKey(RegSubKeyName)
            RegKey.SetValue("Enable", "1")
            RegKey.Close()
        End If
        Dim DateCheck As String
        If operatingsystem = "" Then
            'Do nothing
        Else
            DateCheck = operatingsystem & "/" & firstdate & "/" & guid
            ' A current time earlier than the stored first-run date means the clock was set back.
            If DateTime.Now < CDate(DateCheck) Then
                unregbutton.Enabled = False
                InTrial = False
                NewRegKey = Registry.CurrentUser.OpenSubKey("Software", True)
                RegKey = NewRegKey.CreateSubKey(RegSubKeyName)
                RegKey.SetValue("Enable", "1")
                RegKey.Close()
            End If
        End If
        If Enable = "1" Then
            unregbutton.Enabled = False
            InTrial = False
            ' TrialPeriodDisplay is hidden once the trial is used up, so this warning then stays
            ' silent.
            If TrialPeriodDisplay.Visible = True Then MsgBox("The system clock has been manually changed, and the application has been locked out to prevent unauthorized access!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Tamper Warning!") 'Don't show this on the 2nd round!
        End If
        If SupportMe = False Then
            About.Visible = False
        Else
            About.Visible = True
        End If
        If Userid = "" Then Exit Sub
        RN = DecryptU(Userid)
        RC = DecryptU(LocalPath)
        Dim UserNameCheck As String = Userid
        ' Remove throws unless Userid has at least 16 characters. Its first 16 characters must
        ' match the decrypted LOCALPATH.
        UserNameCheck = UserNameCheck.Remove(16, (UserNameCheck.Length - 16))
        If UserNameCheck = DecryptU(LocalPath) Then
            ' The comparison is on ciphertext, so CompID must have been written by EncryptU from
            ' the same motherboard id.
            If (EncryptU(getMotherboardId()) = CompID) Then
                InTrial = False
                FullVersion = True
                NewRegKey = Registry.CurrentUser.OpenSubKey("Software", True)
                RegKey = NewRegKey.CreateSubKey(RegSubKeyName)
                ' A valid registration clears any earlier clock-tamper lock.
                RegKey.SetValue("Enable", "")
                RegKey.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Falls back to a fixed id so registration matching still gets a value when the lookup fails.
    ''' </summary>
    Function getMotherboardId() As String
        Dim mbid As String

        Try
            mbid = HardwareMotherboardID.nsMotherBoardID.MotherBoardID.GetMotherBoardID().Trim().ToString()
        Catch ex As Exception
            mbid = "DEFAULT_MB"
        End Try

        Return mbid
    End Function

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer is disabled first so this runs once, after Form1_Load has set FullVersion and
        ' InTrial.
        Timer1.Enabled = False
        If FullVersion = True Then
            Me.Hide()
            LoadProgramReg(RN, RC)
        ElseIf InTrial = True Then
            ' Without SilentStart, the form stays up for the user to choose.
            If SilentStart = True Then
                Me.Hide()
                LoadProgramUnreg(UsedTrialDays)
            End If
        End If
    End Sub

    Private Sub exitbutton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exitbutton.Click
        Application.Exit()
    End Sub

    Private Sub buybutton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buybutton.Click
        OpenBrowser(BuyNowURL)
    End Sub

    Private Sub unlockbutton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles unlockbutton.Click
        Dim dlg As New dlgReg
        Me.Hide()
        dlg.ShowDialog()
        Me.Show()
    End Sub

    Private Sub unregbutton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles unregbutton.Click
        Me.Hide()
        ' UsedTrialDays is a string converted for the comparison. With no trial days left, End
        ' stops the process.
        If UsedTrialDays < TrialPeriod Then
            LoadProgramUnreg(UsedTrialDays)
            Exit Sub
        End If
        End
    End Sub

    Private Sub About_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles About.Click
        Dim dlg As New dlgRegAbout
        dlg.ShowDialog()
    End Sub
End Class
