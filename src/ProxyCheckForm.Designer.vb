<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProxyCheckForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProxyCheckForm))
        Me.HttpOption = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.socks4_bu = New System.Windows.Forms.RadioButton()
        Me.socks5_bu = New System.Windows.Forms.RadioButton()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.prox_timeout = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'HttpOption
        '
        Me.HttpOption.AutoSize = True
        Me.HttpOption.Location = New System.Drawing.Point(14, 118)
        Me.HttpOption.Name = ""
        Me.HttpOption.Size = New System.Drawing.Size(61, 17)
        Me.HttpOption.TabIndex = 0
        Me.HttpOption.TabStop = True
        Me.HttpOption.Text = StringDecoder.DecodeString("MŐɗ͒ђ")
        Me.HttpOption.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 102)
        Me.Label1.Name = ""
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = ""
        '
        'socks4_bu
        '
        Me.socks4_bu.AutoSize = True
        Me.socks4_bu.Location = New System.Drawing.Point(14, 141)
        Me.socks4_bu.Name = ""
        Me.socks4_bu.Size = New System.Drawing.Size(61, 17)
        Me.socks4_bu.TabIndex = 2
        Me.socks4_bu.TabStop = True
        Me.socks4_bu.Text = ""
        Me.socks4_bu.UseVisualStyleBackColor = True
        '
        'socks5_bu
        '
        Me.socks5_bu.AutoSize = True
        Me.socks5_bu.Location = New System.Drawing.Point(14, 164)
        Me.socks5_bu.Name = ""
        Me.socks5_bu.Size = New System.Drawing.Size(61, 17)
        Me.socks5_bu.TabIndex = 3
        Me.socks5_bu.TabStop = True
        Me.socks5_bu.Text = ""
        Me.socks5_bu.UseVisualStyleBackColor = True
        '
        'TrackBar1
        '
        Me.TrackBar1.Location = New System.Drawing.Point(8, 263)
        Me.TrackBar1.Maximum = 10000
        Me.TrackBar1.Name = ""
        Me.TrackBar1.Size = New System.Drawing.Size(313, 45)
        Me.TrackBar1.TabIndex = 4
        Me.TrackBar1.Value = 10000
        '
        'prox_timeout
        '
        Me.prox_timeout.AutoSize = True
        Me.prox_timeout.Location = New System.Drawing.Point(11, 234)
        Me.prox_timeout.Name = ""
        Me.prox_timeout.Size = New System.Drawing.Size(48, 26)
        Me.prox_timeout.TabIndex = 6
        Me.prox_timeout.Text = ""
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(8, 300)
        Me.Button2.Name = ""
        Me.Button2.Size = New System.Drawing.Size(313, 48)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = ""
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.DarkRed
        Me.Label2.Location = New System.Drawing.Point(92, 65)
        Me.Label2.MaximumSize = New System.Drawing.Size(500, 500)
        Me.Label2.Name = ""
        Me.Label2.Size = New System.Drawing.Size(156, 26)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = ""
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.dark_text_logo
        Me.PictureBox1.Location = New System.Drawing.Point(15, 12)
        Me.PictureBox1.Name = ""
        Me.PictureBox1.Size = New System.Drawing.Size(319, 50)
        Me.PictureBox1.TabIndex = 9
        Me.PictureBox1.TabStop = False
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(123, 110)
        Me.ComboBox1.Name = ""
        Me.ComboBox1.Size = New System.Drawing.Size(190, 21)
        Me.ComboBox1.TabIndex = 10
        Me.ComboBox1.Text = ""
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(123, 137)
        Me.ComboBox2.Name = ""
        Me.ComboBox2.Size = New System.Drawing.Size(190, 21)
        Me.ComboBox2.TabIndex = 11
        Me.ComboBox2.Text = ""
        '
        'ComboBox3
        '
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(123, 164)
        Me.ComboBox3.Name = ""
        Me.ComboBox3.Size = New System.Drawing.Size(190, 21)
        Me.ComboBox3.TabIndex = 12
        Me.ComboBox3.Text = StringDecoder.DecodeString("Pőɍ")
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Window
        Me.Button1.Location = New System.Drawing.Point(253, 191)
        Me.Button1.Name = ""
        Me.Button1.Size = New System.Drawing.Size(60, 22)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = ""
        Me.Button1.UseVisualStyleBackColor = False
        '
        'ProxyCheckForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(328, 358)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.prox_timeout)
        Me.Controls.Add(Me.TrackBar1)
        Me.Controls.Add(Me.socks5_bu)
        Me.Controls.Add(Me.socks4_bu)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.HttpOption)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject(""), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = StringDecoder.DecodeString("Cūɱͯа")
        Me.Text = ""
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents HttpOption As RadioButton
    Friend WithEvents Label1 As Label
    Friend WithEvents socks4_bu As RadioButton
    Friend WithEvents socks5_bu As RadioButton
    Friend WithEvents TrackBar1 As TrackBar
    Friend WithEvents prox_timeout As Label
    Friend WithEvents Button2 As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents ComboBox3 As ComboBox
    Friend WithEvents Button1 As Button
End Class
