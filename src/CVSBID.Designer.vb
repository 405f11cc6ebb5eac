<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CVSBID
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CVSBID))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Quit = New System.Windows.Forms.Button()
        Me.Done = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1
        '
        'Quit
        '
        Me.Quit.Location = New System.Drawing.Point(114, 254)
        Me.Quit.Name = "Quit"
        Me.Quit.Size = New System.Drawing.Size(87, 23)
        Me.Quit.TabIndex = 3
        Me.Quit.Text = "Quit"
        Me.Quit.UseVisualStyleBackColor = True
        '
        'Done
        '
        Me.Done.Location = New System.Drawing.Point(3, 254)
        Me.Done.Name = "Done"
        Me.Done.Size = New System.Drawing.Size(87, 23)
        Me.Done.TabIndex = 2
        Me.Done.Text = "Done"
        Me.Done.UseVisualStyleBackColor = True
        '
        'CVSBID
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(204, 281)
        Me.Controls.Add(Me.Quit)
        Me.Controls.Add(Me.Done)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.Name = "CVSBID"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "CVS (BID setup)"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Quit As Button
    Friend WithEvents Done As Button
End Class
