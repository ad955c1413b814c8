''' <summary>
''' Fills the grid at startup from AcessoDados.GetDados, then on button click turns each selected
''' row into a "code,name surname" entry in lbSelecao. GetLinhasSelecionadas throws when nothing is
''' selected, and the click handler catches that and shows it in a message box.
''' </summary>
Public Class Form1

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dgvDados.DataSource = AcessoDados.GetDados
    End Sub

    Private Function GetLinhasSelecionadas() As List(Of String)

        If dgvDados.SelectedRows.Count > 0 Then

            Dim RowData As DataGridViewSelectedRowCollection = dgvDados.SelectedRows
            Dim listaSelect As New List(Of String)
            Dim Sobrenome As String
            For count = 0 To RowData.Count - 1
                ' Columns 0, 1 and 2 are read as code, name and surname; a value CInt cannot
                ' convert throws and is reported like an empty selection.
                Dim CodCli As Integer = CInt(RowData(count).Cells(0).Value)
                Dim NomeCli As String = CStr(RowData(count).Cells(1).Value)
                Sobrenome = CStr(RowData(count).Cells(2).Value)
                ' Example: code 7, name "Ana", surname "Silva" gives "7,Ana Silva".
                listaSelect.Add(CodCli.ToString & "," & NomeCli & " " & Sobrenome)
            Next
            Return listaSelect
        Else
            Throw New Exception("Não existem linhas selecionadas !!")
        End If

    End Function

    Private Sub btnPegarLinhas_Click(sender As Object, e As EventArgs) Handles btnPegarLinhas.Click

        ' Clearing before the call means a failed selection leaves the list empty rather than
        ' stale.
        lbSelecao.Items.Clear()
        Dim Linha As String
        Try
            ' The label is set before the call, so it shows 0 even when the exception follows.
            lblmsg.Text = "Linhas Selecionadas : " & dgvDados.SelectedRows.Count.ToString

            For Each Linha In GetLinhasSelecionadas()
                lbSelecao.Items.Add(Linha)
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    Private Sub btnFechar_Click(sender As Object, e As EventArgs) Handles btnFechar.Click
        Application.Exit()
    End Sub
End Class
