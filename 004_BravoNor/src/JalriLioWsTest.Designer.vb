<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JalriLioWsTest
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(48, 32)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(360, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "http://albo.IPASVI.it/pagodigitale/PagoDigitaleService.svc"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(48, 86)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(360, 23)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "HTTPS://albo.FNOPI.it/pagodigitale/PagoDigitaleService.svc"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(48, 142)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(360, 23)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "HTTP://albo.FNOPI.it/pagodigitale/PagoDigitaleService.svc"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'JalriLioWsTest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(662, 260)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Name = "JalriLioWsTest"
        Me.Text = "JalriLioWsTest"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
End Class
