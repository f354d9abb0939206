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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.BX_Mshot = New System.Windows.Forms.ComboBox()
        Me.Ll_Mode = New System.Windows.Forms.Label()
        Me.Ll_Delay = New System.Windows.Forms.Label()
        Me.Ll_Mshot = New System.Windows.Forms.Label()
        Me.Ll_Videolength = New System.Windows.Forms.Label()
        Me.BX_Delay = New System.Windows.Forms.ComboBox()
        Me.BX_Mode = New System.Windows.Forms.ComboBox()
        Me.BX_VideoLen = New System.Windows.Forms.ComboBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Ll_DateTime = New System.Windows.Forms.Label()
        Me.Ll_Language = New System.Windows.Forms.Label()
        Me.BX_Language = New System.Windows.Forms.ComboBox()
        Me.Ll_Wireless = New System.Windows.Forms.Label()
        Me.BX_Wireless = New System.Windows.Forms.ComboBox()
        Me.Ll_CellError = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.P_Warning = New System.Windows.Forms.PictureBox()
        Me.NS_Hour = New System.Windows.Forms.NumericUpDown()
        Me.NS_Min = New System.Windows.Forms.NumericUpDown()
        Me.Ll_Hour = New System.Windows.Forms.Label()
        Me.Ll_Min = New System.Windows.Forms.Label()
        Me.CB_Factory = New System.Windows.Forms.CheckBox()
        Me.Ll_Factory = New System.Windows.Forms.Label()
        Me.Ll_Version = New System.Windows.Forms.Label()
        Me.BX_Quality = New System.Windows.Forms.ComboBox()
        Me.Ll_Quality = New System.Windows.Forms.Label()
        Me.BX_TriggerSpeed = New System.Windows.Forms.ComboBox()
        Me.Ll_TriggerSpeed = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P_Warning, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NS_Hour, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NS_Min, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BX_Mshot
        '
        Me.BX_Mshot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BX_Mshot.FormattingEnabled = True
        Me.BX_Mshot.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6"})
        Me.BX_Mshot.Location = New System.Drawing.Point(180, 249)
        Me.BX_Mshot.Name = "BX_Mshot"
        Me.BX_Mshot.Size = New System.Drawing.Size(105, 21)
        Me.BX_Mshot.TabIndex = 6
        '
        'Ll_Mode
        '
        Me.Ll_Mode.BackColor = System.Drawing.Color.Transparent
        Me.Ll_Mode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ll_Mode.ForeColor = System.Drawing.Color.White
        Me.Ll_Mode.Location = New System.Drawing.Point(12, 196)
        Me.Ll_Mode.Name = "Ll_Mode"
        Me.Ll_Mode.Size = New System.Drawing.Size(149, 20)
        Me.Ll_Mode.TabIndex = 9
        Me.Ll_Mode.Text = "Mode"
        Me.Ll_Mode.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Ll_Delay
        '
        Me.Ll_Delay.BackColor = System.Drawing.Color.Transparent
        Me.Ll_Delay.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ll_Delay.ForeColor = System.Drawing.Color.White
        Me.Ll_Delay.Location = New System.Drawing.Point(0, 223)
        Me.Ll_Delay.Name = "Ll_Delay"
        Me.Ll_Delay.Size = New System.Drawing.Size(161, 20)
        Me.Ll_Delay.TabIndex = 10
        Me.Ll_Delay.Text = "Delay"
        Me.Ll_Delay.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Ll_Delay.UseCompatibleTextRendering = True
        '
        'Ll_Mshot
        '
        Me.Ll_Mshot.BackColor = System.Drawing.Color.Transparent
        Me.Ll_Mshot.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ll_Mshot.ForeColor = System.Drawing.Color.White
        Me.Ll_Mshot.Location = New System.Drawing.Point(0, 250)
        Me.Ll_Mshot.Name = "Ll_Mshot"
        Me.Ll_Mshot.Size = New System.Drawing.Size(161, 20)
        Me.Ll_Mshot.TabIndex = 11
        Me.Ll_Mshot.Text = "Multi-shot"
        Me.Ll_Mshot.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Ll_Videolength
        '
        Me.Ll_Videolength.BackColor = System.Drawing.Color.Transparent
        Me.Ll_Videolength.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ll_Videolength.ForeColor = System.Drawing.Color.White
        Me.Ll_Videolength.Location = New System.Drawing.Point(0, 250)
        Me.Ll_Videolength.Name = "Ll_Videolength"
        Me.Ll_Videolength.Size = New System.Drawing.Size(161, 20)
        Me.Ll_Videolength.TabIndex = 12
        Me.Ll_Videolength.Text = "Video length"
        Me.Ll_Videolength.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BX_Delay
        '
        Me.BX_Delay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BX_Delay.FormattingEnabled = True
        Me.BX_Delay.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6"})
        Me.BX_Delay.Location = New System.Drawing.Point(180, 222)
        Me.BX_Delay.Name = "BX_Delay"
        Me.BX_Delay.Size = New System.Drawing.Size(105, 21)
        Me.BX_Delay.TabIndex = 14
        '
        'BX_Mode
        '
        Me.BX_Mode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BX_Mode.FormattingEnabled = True
        Me.BX_Mode.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6"})
        Me.BX_Mode.Location = New System.Drawing.Point(180, 195)
        Me.BX_Mode.Name = "BX_Mode"
        Me.BX_Mode.Size = New System.Drawing.Size(105, 21)
        Me.BX_Mode.TabIndex = 15
        '
        'BX_VideoLen
        '
        Me.BX_VideoLen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BX_VideoLen.FormattingEnabled = True
        Me.BX_VideoLen.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6"})
        Me.BX_VideoLen.Location = New System.Drawing.Point(180, 249)
        Me.BX_VideoLen.Name = "BX_VideoLen"
        Me.BX_VideoLen.Size = New System.Drawing.Size(105, 21)
        Me.BX_VideoLen.TabIndex = 16
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.title
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(371, 76)
        Me.PictureBox1.TabIndex = 17
        Me.PictureBox1.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(31, 117)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(313, 13)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "___________________________________________________"
        '
        'Ll_DateTime
        '
        Me.Ll_DateTime.BackColor = System.Drawing.Color.Transparent
        Me.Ll_DateTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ll_DateTime.Location = New System.Drawing.Point(0, 101)
        Me.Ll_DateTime.Name = "Ll_DateTime"
        Me.Ll_DateTime.Size = New System.Drawing.Size(371, 25)
        Me.Ll_DateTime.TabIndex = 19
        Me.Ll_DateTime.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Ll_DateTime.UseCompatibleTextRendering = True
        '
        'Ll_Language
        '
        Me.Ll_Language.BackColor = System.Drawing.Color.Transparent
        Me.Ll_Language.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ll_Language.ForeColor = System.Drawing.Color.White
        Me.Ll_Language.Location = New System.Drawing.Point(72, 142)
        Me.Ll_Language.Name = "Ll_Language"
        Me.Ll_Language.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ll_Language.Size = New System.Drawing.Size(89, 20)
        Me.Ll_Language.TabIndex = 20
        Me.Ll_Language.Text = "Language"
        Me.Ll_Language.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Ll_Language.UseCompatibleTextRendering = True
        '
        'BX_Language
        '
        Me.BX_Language.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BX_Language.FormattingEnabled = True
        Me.BX_Language.Location = New System.Drawing.Point(180, 141)
        Me.BX_Language.Name = "BX_Language"
        Me.BX_Language.Size = New System.Drawing.Size(105, 21)
        Me.BX_Language.TabIndex = 21
        '
        'Ll_Wireless
        '
        Me.Ll_Wireless.BackColor = System.Drawing.Color.Transparent
        Me.Ll_Wireless.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ll_Wireless.ForeColor = System.Drawing.Color.White
        Me.Ll_Wireless.Location = New System.Drawing.Point(12, 169)
        Me.Ll_Wireless.Name = "Ll_Wireless"
        Me.Ll_Wireless.Size = New System.Drawing.Size(149, 20)
        Me.Ll_Wireless.TabIndex = 22
        Me.Ll_Wireless.Text = "Wireless"
        Me.Ll_Wireless.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BX_Wireless
        '
        Me.BX_Wireless.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BX_Wireless.FormattingEnabled = True
        Me.BX_Wireless.Location = New System.Drawing.Point(180, 168)
        Me.BX_Wireless.Name = "BX_Wireless"
        Me.BX_Wireless.Size = New System.Drawing.Size(105, 21)
        Me.BX_Wireless.TabIndex = 23
        '
        'Ll_CellError
        '
        Me.Ll_CellError.BackColor = System.Drawing.Color.Transparent
        Me.Ll_CellError.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ll_CellError.Location = New System.Drawing.Point(-3, 392)
        Me.Ll_CellError.Name = "Ll_CellError"
        Me.Ll_CellError.Size = New System.Drawing.Size(371, 37)
        Me.Ll_CellError.TabIndex = 24
        Me.Ll_CellError.Text = "Label1"
        Me.Ll_CellError.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Ll_CellError.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(17, 432)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(344, 67)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "SAVE SETTINGS" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ADJUST DATE-TIME" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Button1.UseVisualStyleBackColor = False
        '
        'P_Warning
        '
        Me.P_Warning.BackColor = System.Drawing.Color.Transparent
        Me.P_Warning.Image = My.Resources.Resources.triangle
        Me.P_Warning.Location = New System.Drawing.Point(154, 351)
        Me.P_Warning.Name = "P_Warning"
        Me.P_Warning.Size = New System.Drawing.Size(50, 50)
        Me.P_Warning.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.P_Warning.TabIndex = 25
        Me.P_Warning.TabStop = False
        Me.P_Warning.Visible = False
        '
        'NS_Hour
        '
        Me.NS_Hour.Location = New System.Drawing.Point(181, 223)
        Me.NS_Hour.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.NS_Hour.Name = "NS_Hour"
        Me.NS_Hour.Size = New System.Drawing.Size(35, 20)
        Me.NS_Hour.TabIndex = 26
        Me.NS_Hour.Visible = False
        '
        'NS_Min
        '
        Me.NS_Min.Location = New System.Drawing.Point(238, 223)
        Me.NS_Min.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.NS_Min.Name = "NS_Min"
        Me.NS_Min.Size = New System.Drawing.Size(35, 20)
        Me.NS_Min.TabIndex = 27
        Me.NS_Min.Value = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NS_Min.Visible = False
        '
        'Ll_Hour
        '
        Me.Ll_Hour.AutoSize = True
        Me.Ll_Hour.BackColor = System.Drawing.Color.Transparent
        Me.Ll_Hour.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ll_Hour.Location = New System.Drawing.Point(216, 230)
        Me.Ll_Hour.Name = "Ll_Hour"
        Me.Ll_Hour.Size = New System.Drawing.Size(14, 13)
        Me.Ll_Hour.TabIndex = 28
        Me.Ll_Hour.Text = "h"
        Me.Ll_Hour.Visible = False
        '
        'Ll_Min
        '
        Me.Ll_Min.AutoSize = True
        Me.Ll_Min.BackColor = System.Drawing.Color.Transparent
        Me.Ll_Min.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ll_Min.Location = New System.Drawing.Point(276, 230)
        Me.Ll_Min.Name = "Ll_Min"
        Me.Ll_Min.Size = New System.Drawing.Size(26, 13)
        Me.Ll_Min.TabIndex = 29
        Me.Ll_Min.Text = "min"
        Me.Ll_Min.Visible = False
        '
        'CB_Factory
        '
        Me.CB_Factory.BackColor = System.Drawing.Color.Transparent
        Me.CB_Factory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB_Factory.ForeColor = System.Drawing.Color.Transparent
        Me.CB_Factory.Location = New System.Drawing.Point(180, 331)
        Me.CB_Factory.Name = "CB_Factory"
        Me.CB_Factory.Size = New System.Drawing.Size(17, 19)
        Me.CB_Factory.TabIndex = 30
        Me.CB_Factory.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CB_Factory.UseVisualStyleBackColor = False
        '
        'Ll_Factory
        '
        Me.Ll_Factory.BackColor = System.Drawing.Color.Transparent
        Me.Ll_Factory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ll_Factory.ForeColor = System.Drawing.Color.White
        Me.Ll_Factory.Location = New System.Drawing.Point(0, 331)
        Me.Ll_Factory.Name = "Ll_Factory"
        Me.Ll_Factory.Size = New System.Drawing.Size(161, 20)
        Me.Ll_Factory.TabIndex = 31
        Me.Ll_Factory.Text = "Factory reset"
        Me.Ll_Factory.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Ll_Version
        '
        Me.Ll_Version.BackColor = System.Drawing.Color.Transparent
        Me.Ll_Version.Location = New System.Drawing.Point(4, 502)
        Me.Ll_Version.Name = "Ll_Version"
        Me.Ll_Version.Size = New System.Drawing.Size(361, 23)
        Me.Ll_Version.TabIndex = 32
        Me.Ll_Version.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BX_Quality
        '
        Me.BX_Quality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BX_Quality.FormattingEnabled = True
        Me.BX_Quality.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6"})
        Me.BX_Quality.Location = New System.Drawing.Point(180, 277)
        Me.BX_Quality.Name = "BX_Quality"
        Me.BX_Quality.Size = New System.Drawing.Size(105, 21)
        Me.BX_Quality.TabIndex = 36
        '
        'Ll_Quality
        '
        Me.Ll_Quality.BackColor = System.Drawing.Color.Transparent
        Me.Ll_Quality.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ll_Quality.ForeColor = System.Drawing.Color.White
        Me.Ll_Quality.Location = New System.Drawing.Point(0, 278)
        Me.Ll_Quality.Name = "Ll_Quality"
        Me.Ll_Quality.Size = New System.Drawing.Size(161, 20)
        Me.Ll_Quality.TabIndex = 35
        Me.Ll_Quality.Text = "Quality"
        Me.Ll_Quality.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BX_TriggerSpeed
        '
        Me.BX_TriggerSpeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BX_TriggerSpeed.FormattingEnabled = True
        Me.BX_TriggerSpeed.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6"})
        Me.BX_TriggerSpeed.Location = New System.Drawing.Point(180, 304)
        Me.BX_TriggerSpeed.Name = "BX_TriggerSpeed"
        Me.BX_TriggerSpeed.Size = New System.Drawing.Size(105, 21)
        Me.BX_TriggerSpeed.TabIndex = 38
        '
        'Ll_TriggerSpeed
        '
        Me.Ll_TriggerSpeed.BackColor = System.Drawing.Color.Transparent
        Me.Ll_TriggerSpeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ll_TriggerSpeed.ForeColor = System.Drawing.Color.White
        Me.Ll_TriggerSpeed.Location = New System.Drawing.Point(0, 305)
        Me.Ll_TriggerSpeed.Name = "Ll_TriggerSpeed"
        Me.Ll_TriggerSpeed.Size = New System.Drawing.Size(161, 20)
        Me.Ll_TriggerSpeed.TabIndex = 37
        Me.Ll_TriggerSpeed.Text = "Trigger speed"
        Me.Ll_TriggerSpeed.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.bg_maindg
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(373, 521)
        Me.Controls.Add(Me.BX_TriggerSpeed)
        Me.Controls.Add(Me.Ll_TriggerSpeed)
        Me.Controls.Add(Me.BX_Quality)
        Me.Controls.Add(Me.Ll_Quality)
        Me.Controls.Add(Me.Ll_Version)
        Me.Controls.Add(Me.Ll_Factory)
        Me.Controls.Add(Me.CB_Factory)
        Me.Controls.Add(Me.Ll_Min)
        Me.Controls.Add(Me.Ll_Hour)
        Me.Controls.Add(Me.NS_Min)
        Me.Controls.Add(Me.NS_Hour)
        Me.Controls.Add(Me.P_Warning)
        Me.Controls.Add(Me.Ll_CellError)
        Me.Controls.Add(Me.BX_Wireless)
        Me.Controls.Add(Me.Ll_Wireless)
        Me.Controls.Add(Me.BX_Language)
        Me.Controls.Add(Me.Ll_Language)
        Me.Controls.Add(Me.Ll_DateTime)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.BX_VideoLen)
        Me.Controls.Add(Me.BX_Mode)
        Me.Controls.Add(Me.BX_Delay)
        Me.Controls.Add(Me.Ll_Videolength)
        Me.Controls.Add(Me.Ll_Mshot)
        Me.Controls.Add(Me.Ll_Delay)
        Me.Controls.Add(Me.Ll_Mode)
        Me.Controls.Add(Me.BX_Mshot)
        Me.Controls.Add(Me.Button1)
        Me.ForeColor = System.Drawing.Color.White
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(389, 560)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(389, 560)
        Me.Name = "Form1"
        Me.Text = "Link Evo"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P_Warning, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NS_Hour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NS_Min, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BX_Mshot As System.Windows.Forms.ComboBox
    Friend WithEvents Ll_Mode As System.Windows.Forms.Label
    Friend WithEvents Ll_Videolength As System.Windows.Forms.Label
    Friend WithEvents Ll_Mshot As System.Windows.Forms.Label
    Friend WithEvents Ll_Delay As System.Windows.Forms.Label
    Friend WithEvents BX_VideoLen As System.Windows.Forms.ComboBox
    Friend WithEvents BX_Mode As System.Windows.Forms.ComboBox
    Friend WithEvents BX_Delay As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Ll_DateTime As System.Windows.Forms.Label
    Friend WithEvents Ll_Language As System.Windows.Forms.Label
    Friend WithEvents BX_Language As System.Windows.Forms.ComboBox
    Friend WithEvents BX_Wireless As System.Windows.Forms.ComboBox
    Friend WithEvents Ll_Wireless As System.Windows.Forms.Label
    Friend WithEvents Ll_CellError As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents P_Warning As System.Windows.Forms.PictureBox
    Friend WithEvents NS_Hour As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ll_Min As System.Windows.Forms.Label
    Friend WithEvents Ll_Hour As System.Windows.Forms.Label
    Friend WithEvents NS_Min As System.Windows.Forms.NumericUpDown
    Friend WithEvents CB_Factory As System.Windows.Forms.CheckBox
    Friend WithEvents Ll_Factory As System.Windows.Forms.Label
    Friend WithEvents Ll_Version As System.Windows.Forms.Label
    Friend WithEvents BX_Quality As System.Windows.Forms.ComboBox
    Friend WithEvents Ll_Quality As System.Windows.Forms.Label
    Friend WithEvents BX_TriggerSpeed As System.Windows.Forms.ComboBox
    Friend WithEvents Ll_TriggerSpeed As System.Windows.Forms.Label

End Class
