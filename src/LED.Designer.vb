<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LED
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LED))
        Me.GBerpmAlarms = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MaxeRPMselect = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.MineRPMSelect = New System.Windows.Forms.NumericUpDown()
        Me.extMinRPM = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Done = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GBerpmAlarms.SuspendLayout()
        CType(Me.MaxeRPMselect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MineRPMSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GBerpmAlarms
        '
        Me.GBerpmAlarms.Controls.Add(Me.Label4)
        Me.GBerpmAlarms.Controls.Add(Me.MaxeRPMselect)
        Me.GBerpmAlarms.Controls.Add(Me.Label1)
        Me.GBerpmAlarms.Controls.Add(Me.Label2)
        Me.GBerpmAlarms.Controls.Add(Me.MineRPMSelect)
        Me.GBerpmAlarms.Controls.Add(Me.extMinRPM)
        Me.GBerpmAlarms.Controls.Add(Me.Label90)
        Me.GBerpmAlarms.Controls.Add(Me.Label3)
        Me.GBerpmAlarms.Location = New System.Drawing.Point(12, 8)
        Me.GBerpmAlarms.Name = "GBerpmAlarms"
        Me.GBerpmAlarms.Size = New System.Drawing.Size(241, 80)
        Me.GBerpmAlarms.TabIndex = 431
        Me.GBerpmAlarms.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(91, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 24)
        Me.Label4.TabIndex = 469
        Me.Label4.Text = "0 == no alarm" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   min < max"
        '
        'MaxeRPMselect
        '
        Me.MaxeRPMselect.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.MaxeRPMselect.Location = New System.Drawing.Point(186, 41)
        Me.MaxeRPMselect.Maximum = New Decimal(New Integer() {655, 0, 0, 0})
        Me.MaxeRPMselect.Name = "MaxeRPMselect"
        Me.MaxeRPMselect.ReadOnly = True
        Me.MaxeRPMselect.Size = New System.Drawing.Size(44, 20)
        Me.MaxeRPMselect.TabIndex = 465
        Me.MaxeRPMselect.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(187, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 12)
        Me.Label1.TabIndex = 467
        Me.Label1.Text = "maxRPM"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(188, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 12)
        Me.Label2.TabIndex = 466
        Me.Label2.Text = "*100 rpm"
        '
        'MineRPMSelect
        '
        Me.MineRPMSelect.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.MineRPMSelect.Location = New System.Drawing.Point(10, 41)
        Me.MineRPMSelect.Maximum = New Decimal(New Integer() {654, 0, 0, 0})
        Me.MineRPMSelect.Name = "MineRPMSelect"
        Me.MineRPMSelect.ReadOnly = True
        Me.MineRPMSelect.Size = New System.Drawing.Size(44, 20)
        Me.MineRPMSelect.TabIndex = 448
        Me.MineRPMSelect.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'extMinRPM
        '
        Me.extMinRPM.AutoSize = True
        Me.extMinRPM.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.extMinRPM.Location = New System.Drawing.Point(11, 64)
        Me.extMinRPM.Name = "extMinRPM"
        Me.extMinRPM.Size = New System.Drawing.Size(42, 12)
        Me.extMinRPM.TabIndex = 464
        Me.extMinRPM.Text = "minRPM"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.Location = New System.Drawing.Point(12, 29)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(42, 12)
        Me.Label90.TabIndex = 452
        Me.Label90.Text = "*100 rpm"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(27, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(186, 15)
        Me.Label3.TabIndex = 468
        Me.Label3.Text = "External RPM (alarm thresholds)"
        '
        'Done
        '
        Me.Done.Location = New System.Drawing.Point(12, 99)
        Me.Done.Name = "Done"
        Me.Done.Size = New System.Drawing.Size(241, 25)
        Me.Done.TabIndex = 432
        Me.Done.Text = "OK"
        Me.Done.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1
        '
        'LED
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(265, 136)
        Me.Controls.Add(Me.Done)
        Me.Controls.Add(Me.GBerpmAlarms)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "LED"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "extRPM Alarm Thresholds"
        Me.GBerpmAlarms.ResumeLayout(False)
        Me.GBerpmAlarms.PerformLayout()
        CType(Me.MaxeRPMselect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MineRPMSelect, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GBerpmAlarms As GroupBox
    Friend WithEvents Label4 As Label
    Friend WithEvents MaxeRPMselect As NumericUpDown
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents MineRPMSelect As NumericUpDown
    Friend WithEvents extMinRPM As Label
    Friend WithEvents Label90 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Done As Button
    Friend WithEvents Timer1 As Timer
End Class
