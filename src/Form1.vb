Imports System.IO
Public Class Form1
    Private Sub btnBloquear_Click(sender As Object, e As EventArgs) Handles btnBloquear.Click
        Try
            Dim GUID = ".{2559a1f2-21d7-11d4-bdaf-00c04f60b9f0}"
            ' RenameDirectory takes a bare name, so the attrib paths below only match when
            ' txtNomePasta is the last segment of txtPastaDestino.
            My.Computer.FileSystem.RenameDirectory(txtPastaDestino.Text, txtNomePasta.Text & GUID)
            Shell("attrib +s +h """ & txtPastaDestino.Text & GUID & "\*.*"" /S /D", , True)
            Shell("attrib +s +h """ & txtPastaDestino.Text & GUID & """ /S /D", , True)

            MessageBox.Show("Pasta Bloqueada com sucesso.")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnDesbloquear_Click(sender As Object, e As EventArgs) Handles btnDesbloquear.Click
        Try
            Dim GUID = ".{2559a1f2-21d7-11d4-bdaf-00c04f60b9f0}"
            Shell("attrib -s -h """ & txtPastaDestino.Text & GUID & """ /S /D", , True)
            Shell("attrib -s -h """ & txtPastaDestino.Text & GUID & "\*.*"" /S /D", , True)
            My.Computer.FileSystem.RenameDirectory(txtPastaDestino.Text & GUID, txtNomePasta.Text)

            MessageBox.Show("Pasta Desbloqueada com sucesso.")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnProcurar_Click(sender As Object, e As EventArgs) Handles btnProcurar.Click
        Try
            If fbd1.ShowDialog() <> DialogResult.OK Then Exit Sub
            txtPastaDestino.Text = fbd1.SelectedPath
            txtNomePasta.Text = Path.GetFileName(fbd1.SelectedPath)

            ' Picking an already locked folder gives its plain path and name, which unlocking
            ' appends the identifier to.
            txtPastaDestino.Text = txtPastaDestino.Text.Replace(".{2559a1f2-21d7-11d4-bdaf-00c04f60b9f0}", "")
            txtNomePasta.Text = txtNomePasta.Text.Replace(".{2559a1f2-21d7-11d4-bdaf-00c04f60b9f0}", "")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub
End Class
