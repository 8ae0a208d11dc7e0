<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox_Version = New System.Windows.Forms.TextBox()
        Me.ComboBox_Port = New System.Windows.Forms.ComboBox()
        Me.Button_Refresh = New System.Windows.Forms.Button()
        Me.ComboBox_Baudrate = New System.Windows.Forms.ComboBox()
        Me.Button_Open = New System.Windows.Forms.Button()
        Me.Button_Close = New System.Windows.Forms.Button()
        Me.TextBox_Result = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox_Addr = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox_Cmd = New System.Windows.Forms.TextBox()
        Me.TextBox_Data = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox_Resp = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox_TimeOut = New System.Windows.Forms.TextBox()
        Me.Button_ExecuteCmd = New System.Windows.Forms.Button()
        Me.RadioButton_Set_Get_Resport = New System.Windows.Forms.RadioButton()
        Me.GroupBox_API = New System.Windows.Forms.GroupBox()
        Me.RadioButton_Interrupt = New System.Windows.Forms.RadioButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox_API.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(32, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Dll version"
        '
        'TextBox_Version
        '
        Me.TextBox_Version.Location = New System.Drawing.Point(109, 16)
        Me.TextBox_Version.Name = "TextBox_Version"
        Me.TextBox_Version.Size = New System.Drawing.Size(191, 21)
        Me.TextBox_Version.TabIndex = 1
        '
        'ComboBox_Port
        '
        Me.ComboBox_Port.FormattingEnabled = True
        Me.ComboBox_Port.Location = New System.Drawing.Point(35, 59)
        Me.ComboBox_Port.Name = "ComboBox_Port"
        Me.ComboBox_Port.Size = New System.Drawing.Size(306, 20)
        Me.ComboBox_Port.TabIndex = 2
        '
        'Button_Refresh
        '
        Me.Button_Refresh.Location = New System.Drawing.Point(507, 56)
        Me.Button_Refresh.Name = "Button_Refresh"
        Me.Button_Refresh.Size = New System.Drawing.Size(75, 23)
        Me.Button_Refresh.TabIndex = 3
        Me.Button_Refresh.Text = "Refresh"
        Me.Button_Refresh.UseVisualStyleBackColor = True
        '
        'ComboBox_Baudrate
        '
        Me.ComboBox_Baudrate.FormattingEnabled = True
        Me.ComboBox_Baudrate.Items.AddRange(New Object() {"9600", "19200", "38400", "57600", "115200"})
        Me.ComboBox_Baudrate.Location = New System.Drawing.Point(364, 58)
        Me.ComboBox_Baudrate.Name = "ComboBox_Baudrate"
        Me.ComboBox_Baudrate.Size = New System.Drawing.Size(121, 20)
        Me.ComboBox_Baudrate.TabIndex = 4
        '
        'Button_Open
        '
        Me.Button_Open.Location = New System.Drawing.Point(606, 57)
        Me.Button_Open.Name = "Button_Open"
        Me.Button_Open.Size = New System.Drawing.Size(75, 23)
        Me.Button_Open.TabIndex = 5
        Me.Button_Open.Text = "Open"
        Me.Button_Open.UseVisualStyleBackColor = True
        '
        'Button_Close
        '
        Me.Button_Close.Location = New System.Drawing.Point(700, 57)
        Me.Button_Close.Name = "Button_Close"
        Me.Button_Close.Size = New System.Drawing.Size(75, 23)
        Me.Button_Close.TabIndex = 6
        Me.Button_Close.Text = "Close"
        Me.Button_Close.UseVisualStyleBackColor = True
        '
        'TextBox_Result
        '
        Me.TextBox_Result.Location = New System.Drawing.Point(80, 408)
        Me.TextBox_Result.Name = "TextBox_Result"
        Me.TextBox_Result.Size = New System.Drawing.Size(249, 21)
        Me.TextBox_Result.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(33, 411)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 12)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Result"
        '
        'TextBox_Addr
        '
        Me.TextBox_Addr.Location = New System.Drawing.Point(68, 102)
        Me.TextBox_Addr.Name = "TextBox_Addr"
        Me.TextBox_Addr.Size = New System.Drawing.Size(46, 21)
        Me.TextBox_Addr.TabIndex = 9
        Me.TextBox_Addr.Text = "00"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(33, 105)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Addr"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(131, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(23, 12)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Cmd"
        '
        'TextBox_Cmd
        '
        Me.TextBox_Cmd.Location = New System.Drawing.Point(160, 102)
        Me.TextBox_Cmd.Name = "TextBox_Cmd"
        Me.TextBox_Cmd.Size = New System.Drawing.Size(53, 21)
        Me.TextBox_Cmd.TabIndex = 12
        Me.TextBox_Cmd.Text = "10"
        '
        'TextBox_Data
        '
        Me.TextBox_Data.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_Data.Location = New System.Drawing.Point(69, 149)
        Me.TextBox_Data.Multiline = True
        Me.TextBox_Data.Name = "TextBox_Data"
        Me.TextBox_Data.Size = New System.Drawing.Size(707, 106)
        Me.TextBox_Data.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(32, 192)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 12)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Data"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(33, 323)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Resp"
        '
        'TextBox_Resp
        '
        Me.TextBox_Resp.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_Resp.Location = New System.Drawing.Point(68, 271)
        Me.TextBox_Resp.Multiline = True
        Me.TextBox_Resp.Name = "TextBox_Resp"
        Me.TextBox_Resp.ReadOnly = True
        Me.TextBox_Resp.Size = New System.Drawing.Size(707, 106)
        Me.TextBox_Resp.TabIndex = 16
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(308, 105)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 12)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "TimeOut(ms)"
        '
        'TextBox_TimeOut
        '
        Me.TextBox_TimeOut.Location = New System.Drawing.Point(385, 102)
        Me.TextBox_TimeOut.Name = "TextBox_TimeOut"
        Me.TextBox_TimeOut.Size = New System.Drawing.Size(100, 21)
        Me.TextBox_TimeOut.TabIndex = 18
        Me.TextBox_TimeOut.Text = "2000"
        '
        'Button_ExecuteCmd
        '
        Me.Button_ExecuteCmd.Location = New System.Drawing.Point(606, 391)
        Me.Button_ExecuteCmd.Name = "Button_ExecuteCmd"
        Me.Button_ExecuteCmd.Size = New System.Drawing.Size(169, 50)
        Me.Button_ExecuteCmd.TabIndex = 19
        Me.Button_ExecuteCmd.Text = "ExecuteCmd"
        Me.Button_ExecuteCmd.UseVisualStyleBackColor = True
        '
        'RadioButton_Set_Get_Resport
        '
        Me.RadioButton_Set_Get_Resport.AutoSize = True
        Me.RadioButton_Set_Get_Resport.Checked = True
        Me.RadioButton_Set_Get_Resport.Location = New System.Drawing.Point(10, 13)
        Me.RadioButton_Set_Get_Resport.Name = "RadioButton_Set_Get_Resport"
        Me.RadioButton_Set_Get_Resport.Size = New System.Drawing.Size(155, 16)
        Me.RadioButton_Set_Get_Resport.TabIndex = 21
        Me.RadioButton_Set_Get_Resport.TabStop = True
        Me.RadioButton_Set_Get_Resport.Text = "Use Set/Get Report API"
        Me.ToolTip1.SetToolTip(Me.RadioButton_Set_Get_Resport, "Compatible with old and new devices, the data length from 0 to 59")
        Me.RadioButton_Set_Get_Resport.UseVisualStyleBackColor = True
        '
        'GroupBox_API
        '
        Me.GroupBox_API.Controls.Add(Me.RadioButton_Interrupt)
        Me.GroupBox_API.Controls.Add(Me.RadioButton_Set_Get_Resport)
        Me.GroupBox_API.Location = New System.Drawing.Point(596, 88)
        Me.GroupBox_API.Name = "GroupBox_API"
        Me.GroupBox_API.Size = New System.Drawing.Size(179, 55)
        Me.GroupBox_API.TabIndex = 22
        Me.GroupBox_API.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox_API, "Modify options, need to close the port, open again")
        '
        'RadioButton_Interrupt
        '
        Me.RadioButton_Interrupt.AutoSize = True
        Me.RadioButton_Interrupt.Location = New System.Drawing.Point(10, 33)
        Me.RadioButton_Interrupt.Name = "RadioButton_Interrupt"
        Me.RadioButton_Interrupt.Size = New System.Drawing.Size(125, 16)
        Me.RadioButton_Interrupt.TabIndex = 22
        Me.RadioButton_Interrupt.Text = "Use Interrupt API"
        Me.ToolTip1.SetToolTip(Me.RadioButton_Interrupt, "Supported only by new devices，the data length from 0 to 506")
        Me.RadioButton_Interrupt.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.GroupBox_API)
        Me.Controls.Add(Me.Button_ExecuteCmd)
        Me.Controls.Add(Me.TextBox_TimeOut)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TextBox_Resp)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBox_Data)
        Me.Controls.Add(Me.TextBox_Cmd)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBox_Addr)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox_Result)
        Me.Controls.Add(Me.Button_Close)
        Me.Controls.Add(Me.Button_Open)
        Me.Controls.Add(Me.ComboBox_Baudrate)
        Me.Controls.Add(Me.Button_Refresh)
        Me.Controls.Add(Me.ComboBox_Port)
        Me.Controls.Add(Me.TextBox_Version)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Form1"
        Me.Text = "CyneRa"
        Me.GroupBox_API.ResumeLayout(False)
        Me.GroupBox_API.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Version As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox_Port As System.Windows.Forms.ComboBox
    Friend WithEvents Button_Refresh As System.Windows.Forms.Button
    Friend WithEvents ComboBox_Baudrate As System.Windows.Forms.ComboBox
    Friend WithEvents Button_Open As System.Windows.Forms.Button
    Friend WithEvents Button_Close As System.Windows.Forms.Button
    Friend WithEvents TextBox_Result As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Addr As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Cmd As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Data As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Resp As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox_TimeOut As System.Windows.Forms.TextBox
    Friend WithEvents Button_ExecuteCmd As System.Windows.Forms.Button
    Friend WithEvents RadioButton_Set_Get_Resport As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox_API As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton_Interrupt As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
