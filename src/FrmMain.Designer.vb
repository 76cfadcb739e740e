<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.LblDescription = New System.Windows.Forms.Label
        Me.BoxProtocols = New System.Windows.Forms.GroupBox
        Me.ChkBxTLS1 = New System.Windows.Forms.CheckBox
        Me.ChkBxSSL3 = New System.Windows.Forms.CheckBox
        Me.ChkBxSSL2 = New System.Windows.Forms.CheckBox
        Me.ChkBxPCT1 = New System.Windows.Forms.CheckBox
        Me.BoxCiphers = New System.Windows.Forms.GroupBox
        Me.ChkBx3DES168x168 = New System.Windows.Forms.CheckBox
        Me.ChkBxRC456x128 = New System.Windows.Forms.CheckBox
        Me.ChkBxRC440x128 = New System.Windows.Forms.CheckBox
        Me.ChkBxRC4128x128 = New System.Windows.Forms.CheckBox
        Me.ChkBxRC240x128 = New System.Windows.Forms.CheckBox
        Me.ChkBxRC2128x128 = New System.Windows.Forms.CheckBox
        Me.ChkBxNULL = New System.Windows.Forms.CheckBox
        Me.ChkBxDes56x56 = New System.Windows.Forms.CheckBox
        Me.BtnApply = New System.Windows.Forms.Button
        Me.BtnHelp = New System.Windows.Forms.Button
        Me.BtnSetPCI = New System.Windows.Forms.Button
        Me.ChkBxRC256x128 = New System.Windows.Forms.CheckBox
        Me.BoxProtocols.SuspendLayout()
        Me.BoxCiphers.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblDescription
        '
        Me.LblDescription.AutoSize = True
        Me.LblDescription.Location = New System.Drawing.Point(12, 9)
        Me.LblDescription.Name = "LblDescription"
        Me.LblDescription.Size = New System.Drawing.Size(299, 13)
        Me.LblDescription.TabIndex = 0
        Me.LblDescription.Text = "De-Select the Protocols and Ciphers you would like to disable:"
        '
        'BoxProtocols
        '
        Me.BoxProtocols.Controls.Add(Me.ChkBxTLS1)
        Me.BoxProtocols.Controls.Add(Me.ChkBxSSL3)
        Me.BoxProtocols.Controls.Add(Me.ChkBxSSL2)
        Me.BoxProtocols.Controls.Add(Me.ChkBxPCT1)
        Me.BoxProtocols.Location = New System.Drawing.Point(12, 25)
        Me.BoxProtocols.Name = "BoxProtocols"
        Me.BoxProtocols.Size = New System.Drawing.Size(395, 51)
        Me.BoxProtocols.TabIndex = 1
        Me.BoxProtocols.TabStop = False
        Me.BoxProtocols.Text = "Protocols"
        '
        'ChkBxTLS1
        '
        Me.ChkBxTLS1.AutoSize = True
        Me.ChkBxTLS1.Location = New System.Drawing.Point(217, 19)
        Me.ChkBxTLS1.Name = "ChkBxTLS1"
        Me.ChkBxTLS1.Size = New System.Drawing.Size(64, 17)
        Me.ChkBxTLS1.TabIndex = 3
        Me.ChkBxTLS1.Text = "TLS 1.0"
        Me.ChkBxTLS1.UseVisualStyleBackColor = True
        '
        'ChkBxSSL3
        '
        Me.ChkBxSSL3.AutoSize = True
        Me.ChkBxSSL3.Location = New System.Drawing.Point(147, 19)
        Me.ChkBxSSL3.Name = "ChkBxSSL3"
        Me.ChkBxSSL3.Size = New System.Drawing.Size(64, 17)
        Me.ChkBxSSL3.TabIndex = 2
        Me.ChkBxSSL3.Text = "SSL 3.0"
        Me.ChkBxSSL3.UseVisualStyleBackColor = True
        '
        'ChkBxSSL2
        '
        Me.ChkBxSSL2.AutoSize = True
        Me.ChkBxSSL2.Location = New System.Drawing.Point(77, 19)
        Me.ChkBxSSL2.Name = "ChkBxSSL2"
        Me.ChkBxSSL2.Size = New System.Drawing.Size(64, 17)
        Me.ChkBxSSL2.TabIndex = 1
        Me.ChkBxSSL2.Text = "SSL 2.0"
        Me.ChkBxSSL2.UseVisualStyleBackColor = True
        '
        'ChkBxPCT1
        '
        Me.ChkBxPCT1.AutoSize = True
        Me.ChkBxPCT1.Location = New System.Drawing.Point(6, 19)
        Me.ChkBxPCT1.Name = "ChkBxPCT1"
        Me.ChkBxPCT1.Size = New System.Drawing.Size(65, 17)
        Me.ChkBxPCT1.TabIndex = 0
        Me.ChkBxPCT1.Text = "PCT 1.0"
        Me.ChkBxPCT1.UseVisualStyleBackColor = True
        '
        'BoxCiphers
        '
        Me.BoxCiphers.Controls.Add(Me.ChkBxRC256x128)
        Me.BoxCiphers.Controls.Add(Me.ChkBx3DES168x168)
        Me.BoxCiphers.Controls.Add(Me.ChkBxRC456x128)
        Me.BoxCiphers.Controls.Add(Me.ChkBxRC440x128)
        Me.BoxCiphers.Controls.Add(Me.ChkBxRC4128x128)
        Me.BoxCiphers.Controls.Add(Me.ChkBxRC240x128)
        Me.BoxCiphers.Controls.Add(Me.ChkBxRC2128x128)
        Me.BoxCiphers.Controls.Add(Me.ChkBxNULL)
        Me.BoxCiphers.Controls.Add(Me.ChkBxDes56x56)
        Me.BoxCiphers.Location = New System.Drawing.Point(12, 82)
        Me.BoxCiphers.Name = "BoxCiphers"
        Me.BoxCiphers.Size = New System.Drawing.Size(395, 89)
        Me.BoxCiphers.TabIndex = 2
        Me.BoxCiphers.TabStop = False
        Me.BoxCiphers.Text = "Ciphers"
        '
        'ChkBx3DES168x168
        '
        Me.ChkBx3DES168x168.AutoSize = True
        Me.ChkBx3DES168x168.Location = New System.Drawing.Point(6, 66)
        Me.ChkBx3DES168x168.Name = "ChkBx3DES168x168"
        Me.ChkBx3DES168x168.Size = New System.Drawing.Size(98, 17)
        Me.ChkBx3DES168x168.TabIndex = 7
        Me.ChkBx3DES168x168.Text = "3DES 168/168"
        Me.ChkBx3DES168x168.UseVisualStyleBackColor = True
        '
        'ChkBxRC456x128
        '
        Me.ChkBxRC456x128.AutoSize = True
        Me.ChkBxRC456x128.Location = New System.Drawing.Point(291, 43)
        Me.ChkBxRC456x128.Name = "ChkBxRC456x128"
        Me.ChkBxRC456x128.Size = New System.Drawing.Size(85, 17)
        Me.ChkBxRC456x128.TabIndex = 6
        Me.ChkBxRC456x128.Text = "RC4 56/128"
        Me.ChkBxRC456x128.UseVisualStyleBackColor = True
        '
        'ChkBxRC440x128
        '
        Me.ChkBxRC440x128.AutoSize = True
        Me.ChkBxRC440x128.Location = New System.Drawing.Point(194, 43)
        Me.ChkBxRC440x128.Name = "ChkBxRC440x128"
        Me.ChkBxRC440x128.Size = New System.Drawing.Size(85, 17)
        Me.ChkBxRC440x128.TabIndex = 5
        Me.ChkBxRC440x128.Text = "RC4 40/128"
        Me.ChkBxRC440x128.UseVisualStyleBackColor = True
        '
        'ChkBxRC4128x128
        '
        Me.ChkBxRC4128x128.AutoSize = True
        Me.ChkBxRC4128x128.Location = New System.Drawing.Point(103, 43)
        Me.ChkBxRC4128x128.Name = "ChkBxRC4128x128"
        Me.ChkBxRC4128x128.Size = New System.Drawing.Size(91, 17)
        Me.ChkBxRC4128x128.TabIndex = 4
        Me.ChkBxRC4128x128.Text = "RC4 128/128"
        Me.ChkBxRC4128x128.UseVisualStyleBackColor = True
        '
        'ChkBxRC240x128
        '
        Me.ChkBxRC240x128.AutoSize = True
        Me.ChkBxRC240x128.Location = New System.Drawing.Point(291, 20)
        Me.ChkBxRC240x128.Name = "ChkBxRC240x128"
        Me.ChkBxRC240x128.Size = New System.Drawing.Size(85, 17)
        Me.ChkBxRC240x128.TabIndex = 3
        Me.ChkBxRC240x128.Text = "RC2 40/128"
        Me.ChkBxRC240x128.UseVisualStyleBackColor = True
        '
        'ChkBxRC2128x128
        '
        Me.ChkBxRC2128x128.AutoSize = True
        Me.ChkBxRC2128x128.Location = New System.Drawing.Point(194, 20)
        Me.ChkBxRC2128x128.Name = "ChkBxRC2128x128"
        Me.ChkBxRC2128x128.Size = New System.Drawing.Size(91, 17)
        Me.ChkBxRC2128x128.TabIndex = 2
        Me.ChkBxRC2128x128.Text = "RC2 128/128"
        Me.ChkBxRC2128x128.UseVisualStyleBackColor = True
        '
        'ChkBxNULL
        '
        Me.ChkBxNULL.AutoSize = True
        Me.ChkBxNULL.Location = New System.Drawing.Point(103, 20)
        Me.ChkBxNULL.Name = "ChkBxNULL"
        Me.ChkBxNULL.Size = New System.Drawing.Size(87, 17)
        Me.ChkBxNULL.TabIndex = 1
        Me.ChkBxNULL.Text = "NULL Cipher"
        Me.ChkBxNULL.UseVisualStyleBackColor = True
        '
        'ChkBxDes56x56
        '
        Me.ChkBxDes56x56.AutoSize = True
        Me.ChkBxDes56x56.Location = New System.Drawing.Point(6, 20)
        Me.ChkBxDes56x56.Name = "ChkBxDes56x56"
        Me.ChkBxDes56x56.Size = New System.Drawing.Size(80, 17)
        Me.ChkBxDes56x56.TabIndex = 0
        Me.ChkBxDes56x56.Text = "DES 56/56"
        Me.ChkBxDes56x56.UseVisualStyleBackColor = True
        '
        'BtnApply
        '
        Me.BtnApply.Location = New System.Drawing.Point(332, 188)
        Me.BtnApply.Name = "BtnApply"
        Me.BtnApply.Size = New System.Drawing.Size(75, 23)
        Me.BtnApply.TabIndex = 3
        Me.BtnApply.Text = "Apply"
        Me.BtnApply.UseVisualStyleBackColor = True
        '
        'BtnHelp
        '
        Me.BtnHelp.Location = New System.Drawing.Point(251, 188)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(75, 23)
        Me.BtnHelp.TabIndex = 4
        Me.BtnHelp.Text = "Help"
        Me.BtnHelp.UseVisualStyleBackColor = True
        '
        'BtnSetPCI
        '
        Me.BtnSetPCI.Location = New System.Drawing.Point(170, 188)
        Me.BtnSetPCI.Name = "BtnSetPCI"
        Me.BtnSetPCI.Size = New System.Drawing.Size(75, 23)
        Me.BtnSetPCI.TabIndex = 5
        Me.BtnSetPCI.Text = "PCI Defaults"
        Me.BtnSetPCI.UseVisualStyleBackColor = True
        '
        'ChkBxRC256x128
        '
        Me.ChkBxRC256x128.AutoSize = True
        Me.ChkBxRC256x128.Location = New System.Drawing.Point(6, 43)
        Me.ChkBxRC256x128.Name = "ChkBxRC256x128"
        Me.ChkBxRC256x128.Size = New System.Drawing.Size(85, 17)
        Me.ChkBxRC256x128.TabIndex = 8
        Me.ChkBxRC256x128.Text = "RC2 56/128"
        Me.ChkBxRC256x128.UseVisualStyleBackColor = True
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(419, 223)
        Me.Controls.Add(Me.BtnSetPCI)
        Me.Controls.Add(Me.BtnHelp)
        Me.Controls.Add(Me.BtnApply)
        Me.Controls.Add(Me.BoxCiphers)
        Me.Controls.Add(Me.BoxProtocols)
        Me.Controls.Add(Me.LblDescription)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PCI Scan Suites and Ciphers"
        Me.BoxProtocols.ResumeLayout(False)
        Me.BoxProtocols.PerformLayout()
        Me.BoxCiphers.ResumeLayout(False)
        Me.BoxCiphers.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblDescription As System.Windows.Forms.Label
    Friend WithEvents BoxProtocols As System.Windows.Forms.GroupBox
    Friend WithEvents BoxCiphers As System.Windows.Forms.GroupBox
    Friend WithEvents ChkBxSSL3 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBxSSL2 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBxPCT1 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBxTLS1 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBx3DES168x168 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBxRC456x128 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBxRC440x128 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBxRC4128x128 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBxRC240x128 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBxRC2128x128 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBxNULL As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBxDes56x56 As System.Windows.Forms.CheckBox
    Friend WithEvents BtnApply As System.Windows.Forms.Button
    Friend WithEvents BtnHelp As System.Windows.Forms.Button
    Friend WithEvents BtnSetPCI As System.Windows.Forms.Button
    Friend WithEvents ChkBxRC256x128 As System.Windows.Forms.CheckBox

End Class
