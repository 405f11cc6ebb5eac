<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BIDhelpEN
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
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.DoneBIDhelpEN = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1
        '
        'DoneBIDhelpEN
        '
        Me.DoneBIDhelpEN.Location = New System.Drawing.Point(6, 558)
        Me.DoneBIDhelpEN.Name = "DoneBIDhelpEN"
        Me.DoneBIDhelpEN.Size = New System.Drawing.Size(637, 23)
        Me.DoneBIDhelpEN.TabIndex = 0
        Me.DoneBIDhelpEN.Text = "Got It   (or click on the info area)"
        Me.DoneBIDhelpEN.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.BIDhelpEN3
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(649, 551)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'BIDhelpEN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(650, 588)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.DoneBIDhelpEN)
        Me.Name = "BIDhelpEN"
        Me.Text = "BID Help"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Timer1 As Timer
    Friend WithEvents DoneBIDhelpEN As Button
    Friend WithEvents PictureBox1 As PictureBox
End Class
