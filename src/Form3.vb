<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        Me.TextBox18.Location = New System.Drawing.Point(12, 12)
        Me.TextBox17.Location = New System.Drawing.Point(12, 38)
        Me.TextBox16.Location = New System.Drawing.Point(12, 64)
        Me.TextBox15.Location = New System.Drawing.Point(12, 90)
        Me.TextBox14.Location = New System.Drawing.Point(12, 116)
        Me.TextBox13.Location = New System.Drawing.Point(12, 142)
        Me.TextBox12.Location = New System.Drawing.Point(12, 168)
        Me.TextBox11.Location = New System.Drawing.Point(12, 194)
        Me.TextBox10.Location = New System.Drawing.Point(12, 220)
        For Each box As System.Windows.Forms.TextBox In New System.Windows.Forms.TextBox() {Me.TextBox18, Me.TextBox17, Me.TextBox16, Me.TextBox15, Me.TextBox14, Me.TextBox13, Me.TextBox12, Me.TextBox11, Me.TextBox10}
            box.ReadOnly = True
            box.Size = New System.Drawing.Size(360, 20)
            Me.Controls.Add(box)
        Next
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 252)
        Me.Name = "Form3"
        Me.Text = "Full Links"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    ''' <summary>
    ''' The nine boxes are added to Controls from TextBox18 down to TextBox10, which is the order in
    ''' which the tests read them as mirror links. Each box sits 26 pixels below the one before it,
    ''' from y=12 to y=220.
    ''' </summary>
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox

End Class
