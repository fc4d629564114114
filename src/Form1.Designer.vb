<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.Button1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.txturl = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chk_tiny = New System.Windows.Forms.CheckBox()
        Me.chk_bitly = New System.Windows.Forms.CheckBox()
        Me.chk_goo = New System.Windows.Forms.CheckBox()
        Me.chk_clicky = New System.Windows.Forms.CheckBox()
        Me.chk_ow = New System.Windows.Forms.CheckBox()
        Me.chk_tinycc = New System.Windows.Forms.CheckBox()
        Me.chk_is = New System.Windows.Forms.CheckBox()
        Me.chk_mcaf = New System.Windows.Forms.CheckBox()
        Me.Button2 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.KryptonButton1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonManager
        '
        Me.KryptonManager.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Silver
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(222, 258)
        Me.Button1.Name = "Button1"
        Me.Button1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me.Button1.Size = New System.Drawing.Size(80, 30)
        Me.Button1.TabIndex = 9
        Me.Button1.TabStop = False
        Me.Button1.Values.Text = "Short URL"
        '
        'txturl
        '
        Me.txturl.ForeColor = System.Drawing.Color.Blue
        Me.txturl.Location = New System.Drawing.Point(45, 19)
        Me.txturl.Name = "txturl"
        Me.txturl.Size = New System.Drawing.Size(231, 20)
        Me.txturl.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "URL :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(48, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(191, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Example : http://www.syrito.com"
        '
        'chk_tiny
        '
        Me.chk_tiny.AutoSize = True
        Me.chk_tiny.Checked = True
        Me.chk_tiny.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_tiny.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_tiny.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chk_tiny.Location = New System.Drawing.Point(29, 27)
        Me.chk_tiny.Name = "chk_tiny"
        Me.chk_tiny.Size = New System.Drawing.Size(77, 20)
        Me.chk_tiny.TabIndex = 1
        Me.chk_tiny.TabStop = False
        Me.chk_tiny.Text = "tinyurl.com"
        Me.chk_tiny.UseVisualStyleBackColor = True
        '
        'chk_bitly
        '
        Me.chk_bitly.AutoSize = True
        Me.chk_bitly.Checked = True
        Me.chk_bitly.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_bitly.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_bitly.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chk_bitly.Location = New System.Drawing.Point(52, 189)
        Me.chk_bitly.Name = "chk_bitly"
        Me.chk_bitly.Size = New System.Drawing.Size(67, 20)
        Me.chk_bitly.TabIndex = 4
        Me.chk_bitly.TabStop = False
        Me.chk_bitly.Text = "bitly.com"
        Me.chk_bitly.UseVisualStyleBackColor = True
        '
        'chk_goo
        '
        Me.chk_goo.AutoSize = True
        Me.chk_goo.Checked = True
        Me.chk_goo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_goo.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_goo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chk_goo.Location = New System.Drawing.Point(112, 53)
        Me.chk_goo.Name = "chk_goo"
        Me.chk_goo.Size = New System.Drawing.Size(56, 20)
        Me.chk_goo.TabIndex = 5
        Me.chk_goo.TabStop = False
        Me.chk_goo.Text = "goo.gl"
        Me.chk_goo.UseVisualStyleBackColor = True
        '
        'chk_clicky
        '
        Me.chk_clicky.AutoSize = True
        Me.chk_clicky.Checked = True
        Me.chk_clicky.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_clicky.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_clicky.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chk_clicky.Location = New System.Drawing.Point(207, 27)
        Me.chk_clicky.Name = "chk_clicky"
        Me.chk_clicky.Size = New System.Drawing.Size(69, 20)
        Me.chk_clicky.TabIndex = 3
        Me.chk_clicky.TabStop = False
        Me.chk_clicky.Text = "clicky.me"
        Me.chk_clicky.UseVisualStyleBackColor = True
        '
        'chk_ow
        '
        Me.chk_ow.AutoSize = True
        Me.chk_ow.Checked = True
        Me.chk_ow.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_ow.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_ow.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chk_ow.Location = New System.Drawing.Point(207, 51)
        Me.chk_ow.Name = "chk_ow"
        Me.chk_ow.Size = New System.Drawing.Size(52, 20)
        Me.chk_ow.TabIndex = 6
        Me.chk_ow.TabStop = False
        Me.chk_ow.Text = "ow.ly"
        Me.chk_ow.UseVisualStyleBackColor = True
        '
        'chk_tinycc
        '
        Me.chk_tinycc.AutoSize = True
        Me.chk_tinycc.Checked = True
        Me.chk_tinycc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_tinycc.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_tinycc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chk_tinycc.Location = New System.Drawing.Point(112, 79)
        Me.chk_tinycc.Name = "chk_tinycc"
        Me.chk_tinycc.Size = New System.Drawing.Size(68, 20)
        Me.chk_tinycc.TabIndex = 8
        Me.chk_tinycc.TabStop = False
        Me.chk_tinycc.Text = "tinyurl.cc"
        Me.chk_tinycc.UseVisualStyleBackColor = True
        '
        'chk_is
        '
        Me.chk_is.AutoSize = True
        Me.chk_is.Checked = True
        Me.chk_is.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_is.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_is.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chk_is.Location = New System.Drawing.Point(29, 79)
        Me.chk_is.Name = "chk_is"
        Me.chk_is.Size = New System.Drawing.Size(49, 20)
        Me.chk_is.TabIndex = 7
        Me.chk_is.TabStop = False
        Me.chk_is.Text = "is.gd"
        Me.chk_is.UseVisualStyleBackColor = True
        '
        'chk_mcaf
        '
        Me.chk_mcaf.AutoSize = True
        Me.chk_mcaf.Checked = True
        Me.chk_mcaf.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_mcaf.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_mcaf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chk_mcaf.Location = New System.Drawing.Point(112, 27)
        Me.chk_mcaf.Name = "chk_mcaf"
        Me.chk_mcaf.Size = New System.Drawing.Size(64, 20)
        Me.chk_mcaf.TabIndex = 2
        Me.chk_mcaf.TabStop = False
        Me.chk_mcaf.Text = "Mcaf.ee"
        Me.chk_mcaf.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(28, 258)
        Me.Button2.Name = "Button2"
        Me.Button2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me.Button2.Size = New System.Drawing.Size(80, 30)
        Me.Button2.TabIndex = 11
        Me.Button2.TabStop = False
        Me.Button2.Values.Text = "Expand URL"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chk_clicky)
        Me.GroupBox1.Controls.Add(Me.chk_is)
        Me.GroupBox1.Controls.Add(Me.chk_mcaf)
        Me.GroupBox1.Controls.Add(Me.chk_goo)
        Me.GroupBox1.Controls.Add(Me.chk_tiny)
        Me.GroupBox1.Controls.Add(Me.chk_ow)
        Me.GroupBox1.Controls.Add(Me.chk_tinycc)
        Me.GroupBox1.Location = New System.Drawing.Point(23, 138)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(287, 110)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Shortener Sites"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txturl)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(23, 63)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(287, 65)
        Me.GroupBox2.TabIndex = 14
        Me.GroupBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(16, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(303, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 15
        Me.PictureBox1.TabStop = False
        '
        'KryptonButton1
        '
        Me.KryptonButton1.Location = New System.Drawing.Point(125, 258)
        Me.KryptonButton1.Name = "KryptonButton1"
        Me.KryptonButton1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me.KryptonButton1.Size = New System.Drawing.Size(80, 30)
        Me.KryptonButton1.TabIndex = 10
        Me.KryptonButton1.TabStop = False
        Me.KryptonButton1.Values.Text = "About"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(331, 298)
        Me.Controls.Add(Me.KryptonButton1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.chk_bitly)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Micro Shortener"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents Button1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txturl As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chk_tiny As System.Windows.Forms.CheckBox
    Friend WithEvents chk_bitly As System.Windows.Forms.CheckBox
    Friend WithEvents chk_goo As System.Windows.Forms.CheckBox
    Friend WithEvents chk_clicky As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ow As System.Windows.Forms.CheckBox
    Friend WithEvents chk_tinycc As System.Windows.Forms.CheckBox
    Friend WithEvents chk_is As System.Windows.Forms.CheckBox
    Friend WithEvents chk_mcaf As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonButton1 As ComponentFactory.Krypton.Toolkit.KryptonButton

End Class
