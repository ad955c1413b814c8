Imports DataGridView_LinhasSelecionadas
Imports Xunit

' One class, so the tests share no window at the same time: they run one after another.
Public Class FormTests

    ' Closes the next message box that opens and keeps its caption.
    Private Shared Sub FecharMensagem(mensagem As List(Of String))
        ' The 200 ms tick still fires while the message box is open, because the box's modal loop
        ' keeps dispatching window messages, so it can close a box that leaves PerformClick
        ' blocked.
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   ' Only a modal form counts, so the test's own Form1, shown
                                   ' modelessly, is passed over.
                                   If f.Modal Then
                                       ' The timer stops before the close, so one message box
                                       ' yields exactly one caption.
                                       t.Stop()
                                       mensagem.Add(f.Text)
                                       f.Close()
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

    Private Shared Function Abrir() As Form1
        Dim form As New Form1
        ' DoEvents processes pending messages so the form's load work has run before tests read
        ' the grid.
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Private Shared Function Itens(form As Form1) As List(Of String)
        ' Each list item is cast to String, so any other item type would throw here.
        Return form.lbSelecao.Items.Cast(Of String).ToList()
    End Function

    <Fact>
    Public Sub StartShowsForm1WithClientsAndEncerrarEndsTheRun()
        Dim principal As Form = Nothing
        Dim linhas As Integer
        ' This timer fires once Run has started the message loop. It captures the main form and
        ' the row count, then clicks the close button so that Run returns.
        Dim t As New Timer With {.Interval = 500}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               principal = DataGridView_LinhasSelecionadas.My.Application.ApplicationContext.MainForm
                               linhas = DataGridView_LinhasSelecionadas.My.Forms.Form1.dgvDados.Rows.Count
                               DataGridView_LinhasSelecionadas.My.Forms.Form1.btnFechar.PerformClick()
                           End Sub
        t.Start()
        DataGridView_LinhasSelecionadas.My.Application.Run(New String() {})
        Assert.IsType(Of Form1)(principal)
        ' At least five rows must come from Clientes.xml.
        Assert.True(linhas >= 5)
    End Sub

    <Fact>
    Public Sub LoadFillsGridFromClientesXmlInColumnOrder()
        Using form = Abrir()
            Dim colunas = form.dgvDados.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText)
            Assert.Equal({"Codigo", "Nome", "Sobrenome"}, colunas)
            ' Column 1 is Nome, so the first row's name is expected.
            Assert.Equal("Maria", form.dgvDados.Rows(0).Cells(1).Value)
        End Using
    End Sub

    <Fact>
    Public Sub PegarLinhasListsSelectedRowsWithCount()
        Using form = Abrir()
            form.dgvDados.ClearSelection()
            form.dgvDados.Rows(0).Selected = True
            form.dgvDados.Rows(2).Selected = True
            form.btnPegarLinhas.PerformClick()
            Dim linhas = Itens(form)
            ' Sorting makes the check independent of the order in which selected rows are listed.
            linhas.Sort()
            ' Each item is the code, a comma, then name and surname, for rows 0 and 2.
            Assert.Equal({"1,Maria Silva", "3,Ana Oliveira"}, linhas)
            Assert.Equal("Linhas Selecionadas : 2", form.lblmsg.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PegarLinhasErrorsShowMessageAndListNothing()
        Using form = Abrir()
            ' No row selected.
            form.dgvDados.ClearSelection()
            Dim mensagem As New List(Of String)
            FecharMensagem(mensagem)
            form.btnPegarLinhas.PerformClick()
            Assert.Equal({"Erro"}, mensagem)
            Assert.Equal("Linhas Selecionadas : 0", form.lblmsg.Text)
            Assert.Empty(Itens(form))

            ' A selected row whose code is not a number.
            form.dgvDados.Rows(1).Cells(0).Value = "abc"
            form.dgvDados.Rows(0).Selected = True
            form.dgvDados.Rows(1).Selected = True
            ' The list is emptied before rearming, so only the second error's caption is checked.
            mensagem.Clear()
            FecharMensagem(mensagem)
            form.btnPegarLinhas.PerformClick()
            Assert.Equal({"Erro"}, mensagem)
            Assert.Empty(Itens(form))
        End Using
    End Sub

End Class
