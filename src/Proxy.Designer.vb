<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Proxy
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Proxy))
        Me.ProxyServerINPUTaddr = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ProxyServerINPUTport = New System.Windows.Forms.TextBox()
        Me.ProxyServerINPUTauthON = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ProxyServerINPUTuser = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ProxyServerINPUTpasswd = New System.Windows.Forms.TextBox()
        Me.ProxyServerINPUTdone = New System.Windows.Forms.Button()
        Me.ProxyServerINPUTdismiss = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'ProxyServerINPUTaddr
        '
        Me.ProxyServerINPUTaddr.Location = New System.Drawing.Point(12, 30)
        Me.ProxyServerINPUTaddr.Name = "ProxyServerINPUTaddr"
        Me.ProxyServerINPUTaddr.Size = New System.Drawing.Size(266, 20)
        Me.ProxyServerINPUTaddr.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(265, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Proxy Server's  numerical IP (v4) or FQDN (DNS name)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Port Number"
        '
        'ProxyServerINPUTport
        '
        Me.ProxyServerINPUTport.Location = New System.Drawing.Point(12, 80)
        Me.ProxyServerINPUTport.Name = "ProxyServerINPUTport"
        Me.ProxyServerINPUTport.Size = New System.Drawing.Size(66, 20)
        Me.ProxyServerINPUTport.TabIndex = 2
        '
        'ProxyServerINPUTauthON
        '
        Me.ProxyServerINPUTauthON.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProxyServerINPUTauthON.ForeColor = System.Drawing.Color.Black
        Me.ProxyServerINPUTauthON.Location = New System.Drawing.Point(115, 73)
        Me.ProxyServerINPUTauthON.Name = "ProxyServerINPUTauthON"
        Me.ProxyServerINPUTauthON.Size = New System.Drawing.Size(162, 27)
        Me.ProxyServerINPUTauthON.TabIndex = 420
        Me.ProxyServerINPUTauthON.Text = "authentication required"
        Me.ProxyServerINPUTauthON.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 113)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 422
        Me.Label3.Text = "User Name"
        '
        'ProxyServerINPUTuser
        '
        Me.ProxyServerINPUTuser.Location = New System.Drawing.Point(12, 129)
        Me.ProxyServerINPUTuser.Name = "ProxyServerINPUTuser"
        Me.ProxyServerINPUTuser.Size = New System.Drawing.Size(266, 20)
        Me.ProxyServerINPUTuser.TabIndex = 421
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 156)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 13)
        Me.Label4.TabIndex = 424
        Me.Label4.Text = "Password"
        '
        'ProxyServerINPUTpasswd
        '
        Me.ProxyServerINPUTpasswd.Location = New System.Drawing.Point(12, 172)
        Me.ProxyServerINPUTpasswd.Name = "ProxyServerINPUTpasswd"
        Me.ProxyServerINPUTpasswd.Size = New System.Drawing.Size(266, 20)
        Me.ProxyServerINPUTpasswd.TabIndex = 423
        '
        'ProxyServerINPUTdone
        '
        Me.ProxyServerINPUTdone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProxyServerINPUTdone.ForeColor = System.Drawing.Color.Black
        Me.ProxyServerINPUTdone.Location = New System.Drawing.Point(210, 206)
        Me.ProxyServerINPUTdone.Name = "ProxyServerINPUTdone"
        Me.ProxyServerINPUTdone.Size = New System.Drawing.Size(66, 27)
        Me.ProxyServerINPUTdone.TabIndex = 425
        Me.ProxyServerINPUTdone.Text = "DONE"
        Me.ProxyServerINPUTdone.UseVisualStyleBackColor = True
        '
        'ProxyServerINPUTdismiss
        '
        Me.ProxyServerINPUTdismiss.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProxyServerINPUTdismiss.ForeColor = System.Drawing.Color.Red
        Me.ProxyServerINPUTdismiss.Location = New System.Drawing.Point(12, 206)
        Me.ProxyServerINPUTdismiss.Name = "ProxyServerINPUTdismiss"
        Me.ProxyServerINPUTdismiss.Size = New System.Drawing.Size(66, 27)
        Me.ProxyServerINPUTdismiss.TabIndex = 426
        Me.ProxyServerINPUTdismiss.Text = "DISMISS"
        Me.ProxyServerINPUTdismiss.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1
        '
        'Proxy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(290, 245)
        Me.Controls.Add(Me.ProxyServerINPUTdismiss)
        Me.Controls.Add(Me.ProxyServerINPUTdone)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ProxyServerINPUTpasswd)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ProxyServerINPUTuser)
        Me.Controls.Add(Me.ProxyServerINPUTauthON)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ProxyServerINPUTport)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ProxyServerINPUTaddr)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Proxy"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Proxy"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ProxyServerINPUTaddr As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents ProxyServerINPUTport As TextBox
    Friend WithEvents ProxyServerINPUTauthON As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents ProxyServerINPUTuser As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents ProxyServerINPUTpasswd As TextBox
    Friend WithEvents ProxyServerINPUTdone As Button
    Friend WithEvents ProxyServerINPUTdismiss As Button
    Friend WithEvents Timer1 As Timer
End Class
