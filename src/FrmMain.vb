' Lets an administrator turn off SCHANNEL protocols and ciphers by writing Enabled = 0 under
' HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\SecurityProviders\SCHANNEL. On load every
' check box is first checked, then subSetCurrentSettings reads the registry and unchecks and greys
' out each item whose key is absent or whose Enabled value is 0. The user unchecks items by hand
' or through the preset button, and BtnApply_Click writes 0 for each box that is both unchecked
' and still enabled, logs a summary to the event log and hands over to FrmReboot. Nothing here
' ever writes a nonzero value, so items can be turned off but never back on.
Imports Microsoft.win32
Public Class FrmMain

    ''' <summary>
    ''' The order inside this handler matters: the boxes are checked before the registry scan runs,
    ''' so the scan's unchecking has the last word; checking them after the scan would re-check
    ''' items that are already off.
    ''' </summary>
    Private Sub FrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Set the current settings as checkboxes...
        'Assume they are all CHECKED until we verify..
        ChkBxPCT1.Checked = True
        ChkBxSSL2.checked = True
        ChkBxSSL3.checked = True
        ChkBxTLS1.checked = True
        ChkBxDes56x56.checked = True
        ChkBxNULL.checked = True
        ChkBxRC2128x128.checked = True
        ChkBxRC240x128.checked = True
        ChkBxRC256x128.checked = True
        ChkBxRC4128x128.checked = True
        ChkBxRC440x128.checked = True
        ChkBxRC456x128.checked = True
        ChkBx3DES168x168.checked = True
        'Now Actually See What We Have Selected...
        Call subSetCurrentSettings()

    End Sub
    ''' <summary>
    ''' Each of the thirteen blocks follows the same rule: act only when the box is unchecked and
    ''' enabled. Boxes greyed out by subSetCurrentSettings (already off, or with no key) are
    ''' skipped, and checked boxes cause no write at all. Opening with True requests write access,
    ''' so the process needs rights to change HKEY_LOCAL_MACHINE.
    ''' </summary>
    Private Sub BtnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnApply.Click
        Dim blnChanges As Boolean = False
        ' Starts with two blank lines and a heading; each item that gets disabled adds one line,
        ' and the user name is appended last.
        Dim strBody As String = vbnewline & vbnewline & "Protocols and Ciphers Disabled:" & vbnewline & vbnewline
        Dim objKey As RegistryKey
        ' Read from the environment at click time and recorded in the log entry as the person who
        ' made the change.
        Dim strUserName As String = System.Environment.username

        ' Protocol blocks write the Server key without a Nothing check. A protocol box can only be
        ' enabled here if its Server key existed when the form loaded, because
        ' subSetCurrentSettings disables the box when that key is missing.
        If ChkBxPCT1.Checked = False And ChkBxPCT1.Enabled Then
            objKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\SecurityProviders\SCHANNEL\Protocols\PCT 1.0\Server", True)
            objKey.SetValue("Enabled", 0)
            objKey.Close()
            ' The Client key is optional: if it does not exist, OpenSubKey returns Nothing, and
            ' the block still reports the protocol as disabled after changing only the Server
            ' side.
            objKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\SecurityProviders\SCHANNEL\Protocols\PCT 1.0\Client", True)
            If objKey IsNot Nothing Then objKey.SetValue("Enabled", 0)
            If objKey IsNot Nothing Then objKey.Close()
            strBody = strBody & "Protocol PCT 1.0 Disabled" & vbnewline
            blnChanges = True
        End If
        If ChkBxSSL2.Checked = False And ChkBxSSL2.Enabled Then
            objKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\SecurityProviders\SCHANNEL\Protocols\SSL 2.0\Server", True)
            objKey.SetValue("Enabled", 0)
            objKey.Close()
            objKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\SecurityProviders\SCHANNEL\Protocols\SSL 2.0\Client", True)
            If objKey IsNot Nothing Then objKey.SetValue("Enabled", 0)
            If objKey IsNot Nothing Then objKey.Close()
            strBody = strBody & "Protocol SSL 2.0 Disabled" & vbnewline
            blnChanges = True
        End If
        If ChkBxSSL3.Checked = False And ChkBxSSL3.Enabled Then
            objKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\SecurityProviders\SCHANNEL\Protocols\SSL 3.0\Server", True)
            objKey.SetValue("Enabled", 0)
            objKey.Close()
            objKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\SecurityProviders\SCHANNEL\Protocols\SSL 3.0\Client", True)
            If objKey IsNot Nothing Then objKey.SetValue("Enabled", 0)
            If objKey IsNot Nothing Then objKey.Close()
            strBody = strBody & "Protocol SSL 3.0 Disabled" & vbnewline
            blnChanges = True
        End If
        ' Example: TLS 1.0 Server Enabled was 1 at load, and the user unchecks the box and clicks
        ' Apply. Server Enabled becomes 0, Client Enabled becomes 0 only if that key exists, and
        ' "Protocol TLS 1.0 Disabled" is added to the log text.
        If ChkBxTLS1.Checked = False And ChkBxTLS1.Enabled Then
            objKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\SecurityProviders\SCHANNEL\Protocols\TLS 1.0\Server", True)
            objKey.SetValue("Enabled", 0)
            objKey.Close()
            objKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\SecurityProviders\SCHANNEL\Protocols\TLS 1.0\Client", True)
            If objKey IsNot Nothing Then objKey.SetValue("Enabled", 0)
            If objKey IsNot Nothing Then objKey.Close()
            strBody = strBody & "Protocol TLS 1.0 Disabled" & vbnewline
            blnChanges = True
        End If
        ' Cipher blocks have no Client/Server split and write a single key. The same
        ' enabled-at-load rule means the key existed when the form opened.
        If ChkBxDes56x56.Checked = False And ChkBxDes56x56.Enabled Then
            objKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\SecurityProviders\SCHANNEL\Ciphers\DES 56/56", True)
            objKey.SetValue("Enabled", 0)
            objKey.Close()
            strBody = strBody & "Cipher DES 56/56 Disabled" & vbnewline
            blnChanges = True
        End If
        If ChkBxNULL.Checked = False And ChkBxNULL.Enabled Then
            objKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\SecurityProviders\SCHANNEL\Ciphers\NULL", True)
            objKey.SetValue("Enabled", 0)
            objKey.Close()
            strBody = strBody & "Cipher NULL Disabled" & vbnewline
            blnChanges = True
        End If
        If ChkBxRC240x128.Checked = False And ChkBxRC240x128.Enabled Then
            objKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\SecurityProviders\SCHANNEL\Ciphers\RC2 40/128", True)
            objKey.SetValue("Enabled", 0)
            objKey.Close()
            strBody = strBody & "Cipher RC2 40/128 Disabled" & vbnewline
            blnChanges = True
        End If
        If ChkBxRC256x128.Checked = False And ChkBxRC256x128.Enabled Then
            objKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\SecurityProviders\SCHANNEL\Ciphers\RC2 56/128", True)
            objKey.SetValue("Enabled", 0)
            objKey.Close()
            strBody = strBody & "Cipher RC2 56/128 Disabled" & vbnewline
            blnChanges = True
        End If
        If ChkBxRC2128x128.Checked = False And ChkBxRC2128x128.Enabled Then
            objKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\SecurityProviders\SCHANNEL\Ciphers\RC2 128/128", True)
            objKey.SetValue("Enabled", 0)
            objKey.Close()
            strBody = strBody & "Cipher rc2 128/128 Disabled" & vbnewline
            blnChanges = True
        End If
        If ChkBxRC440x128.Checked = False And ChkBxRC440x128.Enabled Then
            objKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\SecurityProviders\SCHANNEL\Ciphers\RC4 40/128", True)
            objKey.SetValue("Enabled", 0)
            objKey.Close()
            strBody = strBody & "Cipher RC4 40/128 Disabled" & vbnewline
            blnChanges = True
        End If
        If ChkBxRC456x128.Checked = False And ChkBxRC456x128.Enabled Then
            objKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\SecurityProviders\SCHANNEL\Ciphers\RC4 56/128", True)
            objKey.SetValue("Enabled", 0)
            objKey.Close()
            strBody = strBody & "Cipher RC4 56/128 Disabled" & vbnewline
            blnChanges = True
        End If
        If ChkBxRC4128x128.Checked = False And ChkBxRC4128x128.Enabled Then
            objKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\SecurityProviders\SCHANNEL\Ciphers\RC4 128/128", True)
            objKey.SetValue("Enabled", 0)
            objKey.Close()
            strBody = strBody & "Cipher RC4 128/128 Disabled" & vbnewline
            blnChanges = True
        End If
        ' Last block. Any new protocol or cipher needs a block here, a matching block in
        ' subSetCurrentSettings, and a line in both the load handler and the preset, so that all
        ' four stay in step.
        If ChkBx3DES168x168.Checked = False And ChkBx3DES168x168.Enabled Then
            objKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\SecurityProviders\SCHANNEL\Ciphers\Triple DES 168/168", True)
            objKey.SetValue("Enabled", 0)
            objKey.Close()
            strBody = strBody & "Cipher N3DES 168/168 Disabled" & vbnewline
            blnChanges = True
        End If
        ' The "By:" line is appended even when nothing changed, but the text is only used when
        ' blnChanges is True.
        strBody = strBody & "By: " & strUserName
        If blnChanges Then
            ' The first argument is the event source name; the entry is written as a SuccessAudit
            ' with event ID 1000 and carries the whole accumulated body.
            System.Diagnostics.EventLog.WriteEntry("Application", strBody, EventLogEntryType.SuccessAudit, 1000)
            ' On any change, control passes to FrmReboot and this form hides itself instead of
            ' closing.
            FrmReboot.Visible = True
            Me.Visible = False
        Else
            ' With no change there is nothing to log, so the form simply closes.
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Reads the Enabled value of each SCHANNEL key, using only the Server side for protocols. For
    ''' a missing key or a value of 0, it clears and disables the box. Because Apply skips disabled
    ''' boxes, this is what stops items that are already off from being written or logged again.
    ''' Boxes whose key exists with a value other than 0 keep the checked state set by the load
    ''' handler.
    ''' </summary>
    Private Sub subSetCurrentSettings()

        Dim objKey As RegistryKey
        Dim strReturned As String
        ' Root path shared by all thirteen lookups; OpenSubKey is called without the write flag,
        ' so this scan only needs read access.
        Dim strReg As String = "SYSTEM\CurrentControlSet\Control\SecurityProviders\SCHANNEL"
        'Now we need to actually see what's unchecked if our current settings..
        objKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(strReg & "\Protocols\PCT 1.0\Server")
        ' A missing key is treated like a disabled one: the box is cleared and greyed out, and
        ' Apply will never create that key.
        If objKey Is Nothing Then
            ChkBxPCT1.checked = False
            ChkBxPCT1.enabled = False
        Else
            ' GetValue returns an Object, which is stored here in a String, so a DWORD of 0
            ' arrives as "0" and the test below compares it numerically with 0.
            strReturned = objKey.GetValue("Enabled")
            ' Example: a DWORD of 0 becomes "0", which equals 0 and differs from Nothing, so the
            ' box is locked. A value of 1 becomes "1", fails the first test, and the box stays
            ' checked and usable.
            If strReturned = 0 And strReturned <> Nothing Then
                ChkBxPCT1.checked = False
                ChkBxPCT1.enabled = False
            End If
            objKey.Close()
        End If
        objKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(strReg & "\Protocols\SSL 2.0\Server")
        If objKey Is Nothing Then
            ChkBxSSL2.checked = False
            ChkBxSSL2.enabled = False
        Else
            strReturned = objKey.GetValue("Enabled")
            If strReturned = 0 And strReturned <> Nothing Then
                ChkBxSSL2.checked = False
                ChkBxSSL2.enabled = False
            End If
            objKey.Close()
        End If
        objKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(strReg & "\Protocols\SSL 3.0\Server")
        If objKey Is Nothing Then
            ChkBxSSL3.checked = False
            ChkBxSSL3.enabled = False
        Else
            strReturned = objKey.GetValue("Enabled")
            If strReturned = 0 And strReturned <> Nothing Then
                ChkBxSSL3.checked = False
                ChkBxSSL3.enabled = False
            End If
            objKey.Close()
        End If
        objKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(strReg & "\Protocols\TLS 1.0\Server")
        If objKey Is Nothing Then
            ChkBxTLS1.checked = False
            ChkBxTLS1.enabled = False
        Else
            strReturned = objKey.GetValue("Enabled")
            If strReturned = 0 And strReturned <> Nothing Then
                ChkBxTLS1.checked = False
                ChkBxTLS1.enabled = False
            End If
            objKey.Close()
        End If
        ' From here the same test runs for the ciphers, each mapped to one key under Ciphers with
        ' no Client/Server level.
        objKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(strReg & "\Ciphers\DES 56/56")
        If objKey Is Nothing Then
            ChkBxDes56x56.checked = False
            ChkBxDes56x56.enabled = False
        Else
            strReturned = objKey.GetValue("Enabled")
            If strReturned = 0 And strReturned <> Nothing Then
                ChkBxDes56x56.checked = False
                ChkBxDes56x56.enabled = False
            End If
            objKey.Close()
        End If
        objKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(strReg & "\Ciphers\NULL")
        If objKey Is Nothing Then
            ChkBxNULL.checked = False
            ChkBxNULL.enabled = False
        Else
            strReturned = objKey.GetValue("Enabled")
            If strReturned = 0 And strReturned <> Nothing Then
                ChkBxNULL.checked = False
                ChkBxNULL.enabled = False
            End If
            objKey.Close()
        End If
        objKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(strReg & "\Ciphers\RC2 128/128")
        If objKey Is Nothing Then
            ChkBxRC2128x128.checked = False
            ChkBxRC2128x128.enabled = False
        Else
            strReturned = objKey.GetValue("Enabled")
            If strReturned = 0 And strReturned <> Nothing Then
                ChkBxRC2128x128.checked = False
                ChkBxRC2128x128.enabled = False
            End If
            objKey.Close()
        End If
        objKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(strReg & "\Ciphers\RC2 40/128")
        If objKey Is Nothing Then
            ChkBxRC240x128.checked = False
            ChkBxRC240x128.enabled = False
        Else
            strReturned = objKey.GetValue("Enabled")
            If strReturned = 0 And strReturned <> Nothing Then
                ChkBxRC240x128.checked = False
                ChkBxRC240x128.enabled = False
            End If
            objKey.Close()
        End If
        objKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(strReg & "\Ciphers\RC2 56/128")
        If objKey Is Nothing Then
            ChkBxRC256x128.checked = False
            ChkBxRC256x128.enabled = False
        Else
            strReturned = objKey.GetValue("Enabled")
            If strReturned = 0 And strReturned <> Nothing Then
                ChkBxRC256x128.checked = False
                ChkBxRC256x128.enabled = False
            End If
            objKey.Close()
        End If
        objKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(strReg & "\Ciphers\RC4 128/128")
        If objKey Is Nothing Then
            ChkBxRC4128x128.checked = False
            ChkBxRC4128x128.enabled = False
        Else
            strReturned = objKey.GetValue("Enabled")
            If strReturned = 0 And strReturned <> Nothing Then
                ChkBxRC4128x128.checked = False
                ChkBxRC4128x128.enabled = False
            End If
            objKey.Close()
        End If
        objKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(strReg & "\Ciphers\RC4 40/128")
        If objKey Is Nothing Then
            ChkBxRC440x128.checked = False
            ChkBxRC440x128.enabled = False
        Else
            strReturned = objKey.GetValue("Enabled")
            If strReturned = 0 And strReturned <> Nothing Then
                ChkBxRC440x128.checked = False
                ChkBxRC440x128.enabled = False
            End If
            objKey.Close()
        End If
        objKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(strReg & "\Ciphers\RC4 56/128")
        If objKey Is Nothing Then
            ChkBxRC456x128.checked = False
            ChkBxRC456x128.enabled = False
        Else
            strReturned = objKey.GetValue("Enabled")
            If strReturned = 0 And strReturned <> Nothing Then
                ChkBxRC456x128.checked = False
                ChkBxRC456x128.enabled = False
            End If
            objKey.Close()
        End If
        objKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(strReg & "\Ciphers\Triple DES 168/168")
        If objKey Is Nothing Then
            ChkBx3DES168x168.checked = False
            ChkBx3DES168x168.enabled = False
        Else
            strReturned = objKey.GetValue("Enabled")
            If strReturned = 0 And strReturned <> Nothing Then
                ChkBx3DES168x168.checked = False
                ChkBx3DES168x168.enabled = False
            End If
            objKey.Close()
        End If
    End Sub
    ''' <summary>
    ''' Only changes check marks; nothing is written until Apply. Seven boxes are cleared and six
    ''' are set. Setting Checked does not touch Enabled, so a box greyed out at load stays greyed
    ''' out and is still skipped by Apply, whatever mark the preset gives it.
    ''' </summary>
    Private Sub BtnSetPCI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSetPCI.Click
        'Set PCI Defaults as checkboxes...
        ChkBxSSL2.Checked = False
        ChkBxDes56x56.Checked = False
        ChkBxNULL.Checked = False
        ChkBxRC240x128.Checked = False
        ChkBxRC256x128.Checked = False
        ChkBxRC440x128.Checked = False
        ChkBxRC456x128.Checked = False

        ' Checking these boxes only means Apply leaves them alone; it does not turn an item back
        ' on in the registry.
        ChkBxPCT1.Checked = True
        ChkBxSSL3.Checked = True
        ChkBxTLS1.Checked = True
        ChkBxRC2128x128.Checked = True
        ChkBxRC4128x128.Checked = True
        ChkBx3DES168x168.Checked = True

    End Sub
    Private Sub BtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp.Click
       ' Show is modeless, so this form stays usable while AboutBox1 is open.
       AboutBox1.Show()
    End Sub
End Class
