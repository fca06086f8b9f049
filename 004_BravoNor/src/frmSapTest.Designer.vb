<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<System.Runtime.InteropServices.ComVisible(False)> _
Partial Class frmSapTest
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
    'Non modificare nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnInt01 = New System.Windows.Forms.Button()
        Me.btnInt03 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnInt01
        '
        Me.btnInt01.Location = New System.Drawing.Point(12, 12)
        Me.btnInt01.Name = "btnInt01"
        Me.btnInt01.Size = New System.Drawing.Size(168, 29)
        Me.btnInt01.TabIndex = 0
        Me.btnInt01.Text = "Test Anag INT01"
        Me.btnInt01.UseVisualStyleBackColor = True
        '
        'btnInt03
        '
        Me.btnInt03.Location = New System.Drawing.Point(12, 101)
        Me.btnInt03.Name = "btnInt03"
        Me.btnInt03.Size = New System.Drawing.Size(168, 29)
        Me.btnInt03.TabIndex = 1
        Me.btnInt03.Text = "Test Fatt INT03"
        Me.btnInt03.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(274, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(168, 29)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Test Anag INT01"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(481, 12)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(168, 29)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Test Anag INT01"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'frmSapTest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnInt03)
        Me.Controls.Add(Me.btnInt01)
        Me.Name = "frmSapTest"
        Me.Text = "frmSapTest"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnInt01 As System.Windows.Forms.Button
    Friend WithEvents btnInt03 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
