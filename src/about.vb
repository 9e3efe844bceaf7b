Public Class about

    Private Sub about_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "Informazioni su " & My.Application.Info.Title
        LabelTitle.Text = My.Application.Info.Title
        ' ToString gives every part of the assembly version, such as 1.2.0.0.
        LabelVersion.Text = "Versione " & My.Application.Info.Version.ToString
        LabelCopyright.Text = My.Application.Info.Copyright
    End Sub
End Class
