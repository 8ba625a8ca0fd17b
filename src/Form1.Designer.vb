<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SGSetupBox = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SetButton = New System.Windows.Forms.Button()
        Me.SendCommand = New System.Windows.Forms.TextBox()
        Me.MemoryopCheck = New System.Windows.Forms.CheckBox()
        Me.ConnectToSG = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SGIPAddress = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SerialNo = New System.Windows.Forms.TextBox()
        Me.IFTypebox = New System.Windows.Forms.GroupBox()
        Me.TCPIpRadio = New System.Windows.Forms.RadioButton()
        Me.USBRadio = New System.Windows.Forms.RadioButton()
        Me.DeviceSelBox = New System.Windows.Forms.GroupBox()
        Me.SG4262Radio = New System.Windows.Forms.RadioButton()
        Me.SG4222Radio = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SGIdnQuery = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.VisaResource = New System.Windows.Forms.TextBox()
        Me.SGSetupBox.SuspendLayout()
        Me.IFTypebox.SuspendLayout()
        Me.DeviceSelBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'SGSetupBox
        '
        Me.SGSetupBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SGSetupBox.Controls.Add(Me.Label1)
        Me.SGSetupBox.Controls.Add(Me.SetButton)
        Me.SGSetupBox.Controls.Add(Me.SendCommand)
        Me.SGSetupBox.Controls.Add(Me.MemoryopCheck)
        Me.SGSetupBox.Controls.Add(Me.ConnectToSG)
        Me.SGSetupBox.Controls.Add(Me.Label6)
        Me.SGSetupBox.Controls.Add(Me.SGIPAddress)
        Me.SGSetupBox.Controls.Add(Me.Label5)
        Me.SGSetupBox.Controls.Add(Me.SerialNo)
        Me.SGSetupBox.Controls.Add(Me.IFTypebox)
        Me.SGSetupBox.Controls.Add(Me.DeviceSelBox)
        Me.SGSetupBox.Controls.Add(Me.Label4)
        Me.SGSetupBox.Controls.Add(Me.SGIdnQuery)
        Me.SGSetupBox.Controls.Add(Me.Label2)
        Me.SGSetupBox.Controls.Add(Me.VisaResource)
        Me.SGSetupBox.Location = New System.Drawing.Point(14, 11)
        Me.SGSetupBox.Name = "SGSetupBox"
        Me.SGSetupBox.Size = New System.Drawing.Size(256, 276)
        Me.SGSetupBox.TabIndex = 81
        Me.SGSetupBox.TabStop = False
        Me.SGSetupBox.Text = "SG装置設定"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 217)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 12)
        Me.Label1.TabIndex = 127
        Me.Label1.Text = "設定コマンド"
        '
        'SetButton
        '
        Me.SetButton.BackColor = System.Drawing.Color.Yellow
        Me.SetButton.Location = New System.Drawing.Point(196, 211)
        Me.SetButton.Name = "SetButton"
        Me.SetButton.Size = New System.Drawing.Size(38, 20)
        Me.SetButton.TabIndex = 126
        Me.SetButton.Text = "設定"
        Me.SetButton.UseVisualStyleBackColor = False
        '
        'SendCommand
        '
        Me.SendCommand.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SendCommand.Location = New System.Drawing.Point(6, 232)
        Me.SendCommand.Multiline = True
        Me.SendCommand.Name = "SendCommand"
        Me.SendCommand.Size = New System.Drawing.Size(242, 38)
        Me.SendCommand.TabIndex = 125
        Me.SendCommand.Text = ":SOUR1:APPL:SIN 500,2.5,1,90"
        '
        'MemoryopCheck
        '
        Me.MemoryopCheck.AutoSize = True
        Me.MemoryopCheck.BackColor = System.Drawing.Color.Yellow
        Me.MemoryopCheck.Location = New System.Drawing.Point(189, 55)
        Me.MemoryopCheck.Name = "MemoryopCheck"
        Me.MemoryopCheck.Size = New System.Drawing.Size(45, 16)
        Me.MemoryopCheck.TabIndex = 124
        Me.MemoryopCheck.Text = "16M"
        Me.MemoryopCheck.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.MemoryopCheck.UseVisualStyleBackColor = False
        '
        'ConnectToSG
        '
        Me.ConnectToSG.BackColor = System.Drawing.Color.Yellow
        Me.ConnectToSG.Location = New System.Drawing.Point(185, 18)
        Me.ConnectToSG.Name = "ConnectToSG"
        Me.ConnectToSG.Size = New System.Drawing.Size(65, 20)
        Me.ConnectToSG.TabIndex = 123
        Me.ConnectToSG.Text = "*idn?"
        Me.ConnectToSG.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(13, 103)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 12)
        Me.Label6.TabIndex = 120
        Me.Label6.Text = "IPｱﾄﾞﾚｽ"
        '
        'SGIPAddress
        '
        Me.SGIPAddress.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SGIPAddress.Location = New System.Drawing.Point(71, 100)
        Me.SGIPAddress.Name = "SGIPAddress"
        Me.SGIPAddress.Size = New System.Drawing.Size(105, 19)
        Me.SGIPAddress.TabIndex = 119
        Me.SGIPAddress.Text = "172.20.46.101"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 82)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 12)
        Me.Label5.TabIndex = 118
        Me.Label5.Text = "ｼﾘｱﾙ番号"
        '
        'SerialNo
        '
        Me.SerialNo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SerialNo.Location = New System.Drawing.Point(70, 79)
        Me.SerialNo.Name = "SerialNo"
        Me.SerialNo.Size = New System.Drawing.Size(104, 19)
        Me.SerialNo.TabIndex = 117
        Me.SerialNo.Text = "BD194200001"
        '
        'IFTypebox
        '
        Me.IFTypebox.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.IFTypebox.Controls.Add(Me.TCPIpRadio)
        Me.IFTypebox.Controls.Add(Me.USBRadio)
        Me.IFTypebox.Location = New System.Drawing.Point(95, 8)
        Me.IFTypebox.Name = "IFTypebox"
        Me.IFTypebox.Size = New System.Drawing.Size(78, 67)
        Me.IFTypebox.TabIndex = 116
        Me.IFTypebox.TabStop = False
        Me.IFTypebox.Text = "I/F選択"
        Me.IFTypebox.UseCompatibleTextRendering = True
        '
        'TCPIpRadio
        '
        Me.TCPIpRadio.AutoSize = True
        Me.TCPIpRadio.Location = New System.Drawing.Point(10, 29)
        Me.TCPIpRadio.Name = "TCPIpRadio"
        Me.TCPIpRadio.Size = New System.Drawing.Size(61, 16)
        Me.TCPIpRadio.TabIndex = 106
        Me.TCPIpRadio.Text = "TCP/IP"
        Me.TCPIpRadio.UseVisualStyleBackColor = True
        '
        'USBRadio
        '
        Me.USBRadio.AutoSize = True
        Me.USBRadio.Checked = True
        Me.USBRadio.Location = New System.Drawing.Point(10, 12)
        Me.USBRadio.Name = "USBRadio"
        Me.USBRadio.Size = New System.Drawing.Size(46, 16)
        Me.USBRadio.TabIndex = 105
        Me.USBRadio.TabStop = True
        Me.USBRadio.Text = "USB"
        Me.USBRadio.UseVisualStyleBackColor = True
        '
        'DeviceSelBox
        '
        Me.DeviceSelBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DeviceSelBox.Controls.Add(Me.SG4262Radio)
        Me.DeviceSelBox.Controls.Add(Me.SG4222Radio)
        Me.DeviceSelBox.Location = New System.Drawing.Point(12, 15)
        Me.DeviceSelBox.Name = "DeviceSelBox"
        Me.DeviceSelBox.Size = New System.Drawing.Size(78, 56)
        Me.DeviceSelBox.TabIndex = 115
        Me.DeviceSelBox.TabStop = False
        Me.DeviceSelBox.Text = "装置選択"
        '
        'SG4262Radio
        '
        Me.SG4262Radio.AutoSize = True
        Me.SG4262Radio.Location = New System.Drawing.Point(10, 31)
        Me.SG4262Radio.Name = "SG4262Radio"
        Me.SG4262Radio.Size = New System.Drawing.Size(62, 16)
        Me.SG4262Radio.TabIndex = 106
        Me.SG4262Radio.Text = "SG4262"
        Me.SG4262Radio.UseVisualStyleBackColor = True
        '
        'SG4222Radio
        '
        Me.SG4222Radio.AutoSize = True
        Me.SG4222Radio.Checked = True
        Me.SG4222Radio.Location = New System.Drawing.Point(10, 12)
        Me.SG4222Radio.Name = "SG4222Radio"
        Me.SG4222Radio.Size = New System.Drawing.Size(62, 16)
        Me.SG4222Radio.TabIndex = 105
        Me.SG4222Radio.TabStop = True
        Me.SG4222Radio.Text = "SG4222"
        Me.SG4222Radio.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 176)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 114
        Me.Label4.Text = "応答"
        '
        'SGIdnQuery
        '
        Me.SGIdnQuery.Font = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SGIdnQuery.Location = New System.Drawing.Point(39, 168)
        Me.SGIdnQuery.Multiline = True
        Me.SGIdnQuery.Name = "SGIdnQuery"
        Me.SGIdnQuery.Size = New System.Drawing.Size(209, 40)
        Me.SGIdnQuery.TabIndex = 113
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 125)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(140, 12)
        Me.Label2.TabIndex = 112
        Me.Label2.Text = "VISAﾘｿｰｽ(ﾃﾞﾊﾞｲｽ依存部)"
        '
        'VisaResource
        '
        Me.VisaResource.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.VisaResource.Location = New System.Drawing.Point(8, 142)
        Me.VisaResource.Name = "VisaResource"
        Me.VisaResource.Size = New System.Drawing.Size(234, 19)
        Me.VisaResource.TabIndex = 111
        Me.VisaResource.Text = "USB0::0X07EA::0X0304::BD194200001"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 299)
        Me.Controls.Add(Me.SGSetupBox)
        Me.Name = "Form1"
        Me.Text = "SGリモート制御サンプル"
        Me.SGSetupBox.ResumeLayout(False)
        Me.SGSetupBox.PerformLayout()
        Me.IFTypebox.ResumeLayout(False)
        Me.IFTypebox.PerformLayout()
        Me.DeviceSelBox.ResumeLayout(False)
        Me.DeviceSelBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SGSetupBox As System.Windows.Forms.GroupBox
    Friend WithEvents MemoryopCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ConnectToSG As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents SGIPAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents SerialNo As System.Windows.Forms.TextBox
    Friend WithEvents IFTypebox As System.Windows.Forms.GroupBox
    Friend WithEvents TCPIpRadio As System.Windows.Forms.RadioButton
    Friend WithEvents USBRadio As System.Windows.Forms.RadioButton
    Friend WithEvents DeviceSelBox As System.Windows.Forms.GroupBox
    Friend WithEvents SG4262Radio As System.Windows.Forms.RadioButton
    Friend WithEvents SG4222Radio As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents SGIdnQuery As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents VisaResource As System.Windows.Forms.TextBox
    Friend WithEvents SendCommand As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SetButton As System.Windows.Forms.Button

End Class
