<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UpdateForm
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Installata = New System.Windows.Forms.Label()
        Me.Pubblicata = New System.Windows.Forms.Label()
        Me.Aggiorna = New System.Windows.Forms.Button()
        Me.Chiudi = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Installata
        '
        Me.Installata.AutoSize = True
        Me.Installata.Location = New System.Drawing.Point(12, 15)
        Me.Installata.Name = "Installata"
        '
        'Pubblicata
        '
        Me.Pubblicata.AutoSize = True
        Me.Pubblicata.Location = New System.Drawing.Point(12, 45)
        Me.Pubblicata.Name = "Pubblicata"
        '
        'Aggiorna
        '
        Me.Aggiorna.Enabled = False
        Me.Aggiorna.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Aggiorna.Location = New System.Drawing.Point(116, 80)
        Me.Aggiorna.Name = "Aggiorna"
        Me.Aggiorna.Size = New System.Drawing.Size(100, 29)
        Me.Aggiorna.Text = "Aggiorna"
        '
        'Chiudi
        '
        Me.Chiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Chiudi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Chiudi.Location = New System.Drawing.Point(222, 80)
        Me.Chiudi.Name = "Chiudi"
        Me.Chiudi.Size = New System.Drawing.Size(100, 29)
        Me.Chiudi.Text = "Chiudi"
        '
        'UpdateForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Chiudi
        Me.ClientSize = New System.Drawing.Size(334, 121)
        Me.Controls.Add(Me.Installata)
        Me.Controls.Add(Me.Pubblicata)
        Me.Controls.Add(Me.Aggiorna)
        Me.Controls.Add(Me.Chiudi)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "UpdateForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Aggiornamento"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Installata As System.Windows.Forms.Label
    Friend WithEvents Pubblicata As System.Windows.Forms.Label
    Friend WithEvents Aggiorna As System.Windows.Forms.Button
    Friend WithEvents Chiudi As System.Windows.Forms.Button

End Class
