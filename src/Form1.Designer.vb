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
        Me.SytarixTheme1 = New WindowsApplication1.SytarixTheme()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.SytarixGroupbox1 = New WindowsApplication1.SytarixGroupbox()
        Me.SytarixButton1 = New WindowsApplication1.SytarixButton()
        Me.SytarixButton2 = New WindowsApplication1.SytarixButton()
        Me.SytarixButton3 = New WindowsApplication1.SytarixButton()
        Me.SytarixButton6 = New WindowsApplication1.SytarixButton()
        Me.SytarixUnderGroupbox1 = New WindowsApplication1.SytarixUnderGroupbox()
        Me.SytarixButton5 = New WindowsApplication1.SytarixButton()
        Me.SytarixButton4 = New WindowsApplication1.SytarixButton()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.SytarixTopButton2 = New WindowsApplication1.SytarixTopButton()
        Me.SytarixTopButton1 = New WindowsApplication1.SytarixTopButton()
        Me.SytarixTheme1.SuspendLayout()
        Me.SytarixGroupbox1.SuspendLayout()
        Me.SytarixUnderGroupbox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SytarixTheme1
        '
        Me.SytarixTheme1.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.SytarixTheme1.BorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.SytarixTheme1.Colors = New WindowsApplication1.Bloom(-1) {}
        Me.SytarixTheme1.Controls.Add(Me.Label9)
        Me.SytarixTheme1.Controls.Add(Me.SytarixGroupbox1)
        Me.SytarixTheme1.Controls.Add(Me.SytarixButton6)
        Me.SytarixTheme1.Controls.Add(Me.SytarixUnderGroupbox1)
        Me.SytarixTheme1.Controls.Add(Me.WebBrowser1)
        Me.SytarixTheme1.Controls.Add(Me.SytarixTopButton2)
        Me.SytarixTheme1.Controls.Add(Me.SytarixTopButton1)
        Me.SytarixTheme1.Customization = ""
        Me.SytarixTheme1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SytarixTheme1.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.SytarixTheme1.Image = Nothing
        Me.SytarixTheme1.Location = New System.Drawing.Point(0, 0)
        Me.SytarixTheme1.Movable = True
        Me.SytarixTheme1.Name = "SytarixTheme1"
        Me.SytarixTheme1.NoRounding = False
        Me.SytarixTheme1.Sizable = False
        Me.SytarixTheme1.Size = New System.Drawing.Size(408, 380)
        Me.SytarixTheme1.SmartBounds = True
        Me.SytarixTheme1.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
        Me.SytarixTheme1.TabIndex = 0
        Me.SytarixTheme1.Text = "Sytarix Multiupload Client"
        Me.SytarixTheme1.TransparencyKey = System.Drawing.Color.Fuchsia
        Me.SytarixTheme1.Transparent = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Verdana", 6.5!)
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(92, 367)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(209, 12)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Theme by Jane Doe | Coded by John Smith"
        '
        'SytarixGroupbox1
        '
        Me.SytarixGroupbox1.BorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.SytarixGroupbox1.Colors = New WindowsApplication1.Bloom(-1) {}
        Me.SytarixGroupbox1.Controls.Add(Me.SytarixButton1)
        Me.SytarixGroupbox1.Controls.Add(Me.SytarixButton2)
        Me.SytarixGroupbox1.Controls.Add(Me.SytarixButton3)
        Me.SytarixGroupbox1.Customization = ""
        Me.SytarixGroupbox1.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.SytarixGroupbox1.Image = Nothing
        Me.SytarixGroupbox1.Location = New System.Drawing.Point(14, 39)
        Me.SytarixGroupbox1.Movable = True
        Me.SytarixGroupbox1.Name = "SytarixGroupbox1"
        Me.SytarixGroupbox1.NoRounding = False
        Me.SytarixGroupbox1.Sizable = True
        Me.SytarixGroupbox1.Size = New System.Drawing.Size(379, 156)
        Me.SytarixGroupbox1.SmartBounds = True
        Me.SytarixGroupbox1.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.SytarixGroupbox1.TabIndex = 11
        Me.SytarixGroupbox1.Text = "Upload to Mulit-Upload"
        Me.SytarixGroupbox1.TransparencyKey = System.Drawing.Color.Empty
        Me.SytarixGroupbox1.Transparent = False
        '
        'SytarixButton1
        '
        Me.SytarixButton1.BackColor = System.Drawing.Color.Transparent
        Me.SytarixButton1.Colors = New WindowsApplication1.Bloom(-1) {}
        Me.SytarixButton1.Customization = ""
        Me.SytarixButton1.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.SytarixButton1.Image = Nothing
        Me.SytarixButton1.Location = New System.Drawing.Point(16, 27)
        Me.SytarixButton1.Name = "SytarixButton1"
        Me.SytarixButton1.NoRounding = False
        Me.SytarixButton1.Size = New System.Drawing.Size(350, 30)
        Me.SytarixButton1.TabIndex = 3
        Me.SytarixButton1.Text = "Browse"
        Me.SytarixButton1.Transparent = True
        '
        'SytarixButton2
        '
        Me.SytarixButton2.BackColor = System.Drawing.Color.Transparent
        Me.SytarixButton2.Colors = New WindowsApplication1.Bloom(-1) {}
        Me.SytarixButton2.Customization = ""
        Me.SytarixButton2.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.SytarixButton2.Image = Nothing
        Me.SytarixButton2.Location = New System.Drawing.Point(16, 64)
        Me.SytarixButton2.Name = "SytarixButton2"
        Me.SytarixButton2.NoRounding = False
        Me.SytarixButton2.Size = New System.Drawing.Size(350, 30)
        Me.SytarixButton2.TabIndex = 4
        Me.SytarixButton2.Text = "Upload"
        Me.SytarixButton2.Transparent = True
        '
        'SytarixButton3
        '
        Me.SytarixButton3.BackColor = System.Drawing.Color.Transparent
        Me.SytarixButton3.Colors = New WindowsApplication1.Bloom(-1) {}
        Me.SytarixButton3.Customization = ""
        Me.SytarixButton3.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.SytarixButton3.Image = Nothing
        Me.SytarixButton3.Location = New System.Drawing.Point(16, 103)
        Me.SytarixButton3.Name = "SytarixButton3"
        Me.SytarixButton3.NoRounding = False
        Me.SytarixButton3.Size = New System.Drawing.Size(350, 30)
        Me.SytarixButton3.TabIndex = 6
        Me.SytarixButton3.Text = "Get Link"
        Me.SytarixButton3.Transparent = True
        '
        'SytarixButton6
        '
        Me.SytarixButton6.BackColor = System.Drawing.Color.Transparent
        Me.SytarixButton6.Colors = New WindowsApplication1.Bloom(-1) {}
        Me.SytarixButton6.Customization = ""
        Me.SytarixButton6.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.SytarixButton6.Image = Nothing
        Me.SytarixButton6.Location = New System.Drawing.Point(17, 328)
        Me.SytarixButton6.Name = "SytarixButton6"
        Me.SytarixButton6.NoRounding = False
        Me.SytarixButton6.Size = New System.Drawing.Size(379, 29)
        Me.SytarixButton6.TabIndex = 9
        Me.SytarixButton6.Text = "Go to Sytarix Tools"
        Me.SytarixButton6.Transparent = True
        '
        'SytarixUnderGroupbox1
        '
        Me.SytarixUnderGroupbox1.BackColor = System.Drawing.Color.Transparent
        Me.SytarixUnderGroupbox1.BorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.SytarixUnderGroupbox1.Colors = New WindowsApplication1.Bloom(-1) {}
        Me.SytarixUnderGroupbox1.Controls.Add(Me.SytarixButton5)
        Me.SytarixUnderGroupbox1.Controls.Add(Me.SytarixButton4)
        Me.SytarixUnderGroupbox1.Controls.Add(Me.TextBox1)
        Me.SytarixUnderGroupbox1.Customization = ""
        Me.SytarixUnderGroupbox1.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.SytarixUnderGroupbox1.Image = Nothing
        Me.SytarixUnderGroupbox1.Location = New System.Drawing.Point(14, 200)
        Me.SytarixUnderGroupbox1.Movable = True
        Me.SytarixUnderGroupbox1.Name = "SytarixUnderGroupbox1"
        Me.SytarixUnderGroupbox1.NoRounding = False
        Me.SytarixUnderGroupbox1.Sizable = True
        Me.SytarixUnderGroupbox1.Size = New System.Drawing.Size(379, 123)
        Me.SytarixUnderGroupbox1.SmartBounds = True
        Me.SytarixUnderGroupbox1.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.SytarixUnderGroupbox1.TabIndex = 10
        Me.SytarixUnderGroupbox1.Text = "Link"
        Me.SytarixUnderGroupbox1.TransparencyKey = System.Drawing.Color.Empty
        Me.SytarixUnderGroupbox1.Transparent = True
        '
        'SytarixButton5
        '
        Me.SytarixButton5.BackColor = System.Drawing.Color.Transparent
        Me.SytarixButton5.Colors = New WindowsApplication1.Bloom(-1) {}
        Me.SytarixButton5.Customization = ""
        Me.SytarixButton5.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.SytarixButton5.Image = Nothing
        Me.SytarixButton5.Location = New System.Drawing.Point(198, 47)
        Me.SytarixButton5.Name = "SytarixButton5"
        Me.SytarixButton5.NoRounding = False
        Me.SytarixButton5.Size = New System.Drawing.Size(168, 29)
        Me.SytarixButton5.TabIndex = 8
        Me.SytarixButton5.Text = "See Full Links"
        Me.SytarixButton5.Transparent = True
        '
        'SytarixButton4
        '
        Me.SytarixButton4.BackColor = System.Drawing.Color.Transparent
        Me.SytarixButton4.Colors = New WindowsApplication1.Bloom(-1) {}
        Me.SytarixButton4.Customization = ""
        Me.SytarixButton4.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.SytarixButton4.Image = Nothing
        Me.SytarixButton4.Location = New System.Drawing.Point(16, 47)
        Me.SytarixButton4.Name = "SytarixButton4"
        Me.SytarixButton4.NoRounding = False
        Me.SytarixButton4.Size = New System.Drawing.Size(176, 29)
        Me.SytarixButton4.TabIndex = 7
        Me.SytarixButton4.Text = "Copy to Clipboard"
        Me.SytarixButton4.Transparent = True
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(15, Byte), Integer), CType(CType(15, Byte), Integer), CType(CType(15, Byte), Integer))
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.ForeColor = System.Drawing.Color.Red
        Me.TextBox1.Location = New System.Drawing.Point(14, 15)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(351, 20)
        Me.TextBox1.TabIndex = 5
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(415, 48)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(22, 20)
        Me.WebBrowser1.TabIndex = 2
        Me.WebBrowser1.Url = New System.Uri("http://www.multiupload.com", System.UriKind.Absolute)
        '
        'SytarixTopButton2
        '
        Me.SytarixTopButton2.BackColor = System.Drawing.Color.Transparent
        Me.SytarixTopButton2.Colors = New WindowsApplication1.Bloom(-1) {}
        Me.SytarixTopButton2.Customization = ""
        Me.SytarixTopButton2.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.SytarixTopButton2.Image = Nothing
        Me.SytarixTopButton2.Location = New System.Drawing.Point(349, 4)
        Me.SytarixTopButton2.Name = "SytarixTopButton2"
        Me.SytarixTopButton2.NoRounding = False
        Me.SytarixTopButton2.Size = New System.Drawing.Size(26, 25)
        Me.SytarixTopButton2.TabIndex = 1
        Me.SytarixTopButton2.Text = "SytarixTopButton2"
        Me.SytarixTopButton2.Transparent = True
        '
        'SytarixTopButton1
        '
        Me.SytarixTopButton1.BackColor = System.Drawing.Color.Transparent
        Me.SytarixTopButton1.Colors = New WindowsApplication1.Bloom(-1) {}
        Me.SytarixTopButton1.Customization = ""
        Me.SytarixTopButton1.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.SytarixTopButton1.Image = Nothing
        Me.SytarixTopButton1.Location = New System.Drawing.Point(374, 4)
        Me.SytarixTopButton1.Name = "SytarixTopButton1"
        Me.SytarixTopButton1.NoRounding = False
        Me.SytarixTopButton1.Size = New System.Drawing.Size(26, 25)
        Me.SytarixTopButton1.TabIndex = 0
        Me.SytarixTopButton1.Text = "SytarixTopButton1"
        Me.SytarixTopButton1.Transparent = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(408, 380)
        Me.Controls.Add(Me.SytarixTheme1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "Sytarix Multiupload Client"
        Me.TransparencyKey = System.Drawing.Color.Fuchsia
        Me.SytarixTheme1.ResumeLayout(False)
        Me.SytarixTheme1.PerformLayout()
        Me.SytarixGroupbox1.ResumeLayout(False)
        Me.SytarixUnderGroupbox1.ResumeLayout(False)
        Me.SytarixUnderGroupbox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SytarixTheme1 As WindowsApplication1.SytarixTheme
    Friend WithEvents SytarixTopButton1 As WindowsApplication1.SytarixTopButton
    Friend WithEvents SytarixTopButton2 As WindowsApplication1.SytarixTopButton
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents SytarixButton1 As WindowsApplication1.SytarixButton
    Friend WithEvents SytarixButton2 As WindowsApplication1.SytarixButton
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents SytarixButton4 As WindowsApplication1.SytarixButton
    Friend WithEvents SytarixButton3 As WindowsApplication1.SytarixButton
    Friend WithEvents SytarixButton5 As WindowsApplication1.SytarixButton
    Friend WithEvents SytarixButton6 As WindowsApplication1.SytarixButton
    Friend WithEvents SytarixUnderGroupbox1 As WindowsApplication1.SytarixUnderGroupbox
    Friend WithEvents SytarixGroupbox1 As WindowsApplication1.SytarixGroupbox
    Friend WithEvents Label9 As System.Windows.Forms.Label

End Class
