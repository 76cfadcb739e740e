''' <summary>
''' Runs FrmMain as the program does, against a fresh copy of stubs/registry as HKLM and a
''' temporary folder as the event log. The tests share one class so that they run one at a time.
''' </summary>
Public Class FrmMainTests
    Implements IDisposable

    Private Const strSchannel As String = "SYSTEM\CurrentControlSet\Control\SecurityProviders\SCHANNEL"
    Private Shared ReadOnly strDir As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Private ReadOnly objFrmMain As New SSLv2_and_Weak_Ciphers.FrmMain

    Shared Sub New()
        ' Mono reads both at its first registry or event log call. The log's folder lets it be
        ' read before its first entry.
        IO.Directory.CreateDirectory(IO.Path.Combine(strDir, "eventlog", "Application"))
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", IO.Path.Combine(strDir, "registry"))
        Environment.SetEnvironmentVariable("MONO_EVENTLOG_TYPE", "local:" & IO.Path.Combine(strDir, "eventlog"))
    End Sub

    Public Sub New()
        ' Deleting the tree through the registry also drops what Mono holds of it, so the copy is
        ' read afresh.
        Registry.LocalMachine.DeleteSubKeyTree(strSchannel, False)
        My.Computer.FileSystem.CopyDirectory(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "registry"), IO.Path.Combine(strDir, "registry"), True)
        objFrmMain.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
            frm.Close()
        Next
    End Sub

    <Fact>
    Public Sub Load_ChecksWhatIsOnAndLocksWhatIsOff()
        ' PCT 1.0 has Enabled = 0 and Triple DES has no key; TLS 1.0 has no Enabled value.
        Assert.Equal(13, Boxes().Count())
        For Each objBox In Boxes()
            Dim blnOn = objBox.Name <> "ChkBxPCT1" AndAlso objBox.Name <> "ChkBx3DES168x168"
            Assert.True(objBox.Checked = blnOn AndAlso objBox.Enabled = blnOn, objBox.Name)
        Next
    End Sub

    <Fact>
    Public Sub PciDefaults_ClearsTheWeakBoxesAndChecksTheRest()
        Click(objFrmMain, "BtnSetPCI")
        ' The locked PCT 1.0 and Triple DES boxes are checked too.
        Dim strWeak = {"ChkBxSSL2", "ChkBxDes56x56", "ChkBxNULL", "ChkBxRC240x128", "ChkBxRC256x128", "ChkBxRC440x128", "ChkBxRC456x128"}
        For Each objBox In Boxes()
            Assert.True(objBox.Checked <> strWeak.Contains(objBox.Name), objBox.Name)
        Next
    End Sub

    <Fact>
    Public Sub Apply_DisablesTheClearedKeysLogsThemAndAsksForARestart()
        Dim intEntries = New EventLog("Application").Entries.Count
        ' SSL 2.0 has a Client key and SSL 3.0 has none; PCT 1.0 and Triple DES are locked.
        For Each strBox In {"ChkBxSSL2", "ChkBxSSL3", "ChkBxNULL", "ChkBxPCT1", "ChkBx3DES168x168"}
            Box(strBox).Checked = False
        Next
        Click(objFrmMain, "BtnApply")

        For Each strKey In {"Protocols\SSL 2.0\Server", "Protocols\SSL 2.0\Client", "Protocols\SSL 3.0\Server", "Ciphers\NULL"}
            Assert.Equal(0, Key(strKey).GetValue("Enabled"))
            ' Closing the written key saves it to the registry's files at once, not at exit.
            Dim strFile = IO.Path.Combine(strDir, "registry", "LocalMachine", (strSchannel & "\" & strKey).ToLower().Replace("\", "/"), "values.xml")
            Assert.Contains(">0<", IO.File.ReadAllText(strFile))
        Next
        Assert.Equal(1, Key("Ciphers\DES 56/56").GetValue("Enabled"))
        Assert.Null(Key("Protocols\SSL 3.0\Client"))
        Assert.Null(Key("Ciphers\Triple DES 168/168"))

        Dim objEntries = New EventLog("Application").Entries
        Assert.Equal(intEntries + 1, objEntries.Count)
        Dim objEntry = objEntries(objEntries.Count - 1)
        Assert.Equal(1000, objEntry.InstanceId)
        Assert.Equal(EventLogEntryType.SuccessAudit, objEntry.EntryType)
        Assert.Equal({"Protocol SSL 2.0 Disabled", "Protocol SSL 3.0 Disabled", "Cipher NULL Disabled"}, objEntry.Message.Split({vbNewLine}, StringSplitOptions.None).Where(Function(s) s.EndsWith(" Disabled")))
        Assert.EndsWith("By: " & Environment.UserName, objEntry.Message.TrimEnd())

        Dim frmReboot = Application.OpenForms("FrmReboot")
        Assert.True(frmReboot.Visible)
        Assert.False(objFrmMain.Visible)
        ' OK on the restart form ends the program: no form is left, the hidden FrmMain included.
        Click(frmReboot, "BtnOK")
        Assert.Empty(Application.OpenForms)
    End Sub

    <Fact>
    Public Sub Apply_WithNothingClearedOnlyCloses()
        Dim intEntries = New EventLog("Application").Entries.Count
        Click(objFrmMain, "BtnApply")
        Assert.Equal(intEntries, New EventLog("Application").Entries.Count)
        Assert.Equal(1, Key("Protocols\SSL 2.0\Server").GetValue("Enabled"))
        Assert.True(objFrmMain.IsDisposed)
        Assert.Null(Application.OpenForms("FrmReboot"))
    End Sub

    <Fact>
    Public Sub Help_ShowsTheAboutBoxAndOkClosesOnlyIt()
        Click(objFrmMain, "BtnHelp")
        Dim frmAbout = Application.OpenForms("AboutBox1")
        Assert.Equal("PCI Scan Suites and Ciphers", frmAbout.Controls("LblTitle").Text)
        Assert.Contains("PCI Defaults", frmAbout.Controls("LblDescription").Text)
        Assert.Equal(GetType(SSLv2_and_Weak_Ciphers.FrmMain).Assembly.GetCustomAttribute(Of AssemblyDescriptionAttribute).Description, frmAbout.Controls("LblDescription").Text)
        Click(frmAbout, "BtnOK")
        Assert.Null(Application.OpenForms("AboutBox1"))
        Assert.True(objFrmMain.Visible)
    End Sub

    Private Function Boxes() As IEnumerable(Of CheckBox)
        Return {"BoxProtocols", "BoxCiphers"}.SelectMany(Function(s) objFrmMain.Controls(s).Controls.OfType(Of CheckBox))
    End Function

    Private Function Box(ByVal strName As String) As CheckBox
        Return DirectCast(objFrmMain.Controls.Find(strName, True)(0), CheckBox)
    End Function

    Private Shared Sub Click(ByVal frm As Form, ByVal strButton As String)
        DirectCast(frm.Controls(strButton), Button).PerformClick()
    End Sub

    Private Shared Function Key(ByVal strName As String) As RegistryKey
        Return Registry.LocalMachine.OpenSubKey(strSchannel & "\" & strName)
    End Function
End Class
