<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ServerIP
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.OCT1 = New System.Windows.Forms.TextBox()
        Me.OCT2 = New System.Windows.Forms.TextBox()
        Me.OCT4 = New System.Windows.Forms.TextBox()
        Me.OCT3 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.serverIPdismiss = New System.Windows.Forms.Button()
        Me.serverIPset = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(33, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(125, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Update-----Server-----IPv4"
        '
        'OCT1
        '
        Me.OCT1.Location = New System.Drawing.Point(30, 28)
        Me.OCT1.Name = "OCT1"
        Me.OCT1.Size = New System.Drawing.Size(30, 20)
        Me.OCT1.TabIndex = 4
        '
        'OCT2
        '
        Me.OCT2.Location = New System.Drawing.Point(63, 28)
        Me.OCT2.Name = "OCT2"
        Me.OCT2.Size = New System.Drawing.Size(30, 20)
        Me.OCT2.TabIndex = 6
        '
        'OCT4
        '
        Me.OCT4.Location = New System.Drawing.Point(130, 28)
        Me.OCT4.Name = "OCT4"
        Me.OCT4.Size = New System.Drawing.Size(30, 20)
        Me.OCT4.TabIndex = 8
        '
        'OCT3
        '
        Me.OCT3.Location = New System.Drawing.Point(97, 28)
        Me.OCT3.Name = "OCT3"
        Me.OCT3.Size = New System.Drawing.Size(30, 20)
        Me.OCT3.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(52, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 29)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(86, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(20, 29)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(119, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(20, 29)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "."
        '
        'serverIPdismiss
        '
        Me.serverIPdismiss.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.serverIPdismiss.ForeColor = System.Drawing.Color.Red
        Me.serverIPdismiss.Location = New System.Drawing.Point(30, 60)
        Me.serverIPdismiss.Name = "serverIPdismiss"
        Me.serverIPdismiss.Size = New System.Drawing.Size(63, 27)
        Me.serverIPdismiss.TabIndex = 428
        Me.serverIPdismiss.Text = "DISMISS"
        Me.serverIPdismiss.UseVisualStyleBackColor = True
        '
        'serverIPset
        '
        Me.serverIPset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.serverIPset.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.serverIPset.Location = New System.Drawing.Point(97, 60)
        Me.serverIPset.Name = "serverIPset"
        Me.serverIPset.Size = New System.Drawing.Size(63, 27)
        Me.serverIPset.TabIndex = 427
        Me.serverIPset.Text = "SET"
        Me.serverIPset.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1
        '
        'ServerIP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(195, 102)
        Me.Controls.Add(Me.serverIPdismiss)
        Me.Controls.Add(Me.serverIPset)
        Me.Controls.Add(Me.OCT4)
        Me.Controls.Add(Me.OCT3)
        Me.Controls.Add(Me.OCT2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.OCT1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Name = "ServerIP"
        Me.Text = "Server IP"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As Label
    Friend WithEvents OCT1 As TextBox
    Friend WithEvents OCT2 As TextBox
    Friend WithEvents OCT4 As TextBox
    Friend WithEvents OCT3 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents serverIPdismiss As Button
    Friend WithEvents serverIPset As Button
    Friend WithEvents Timer1 As Timer
End Class
