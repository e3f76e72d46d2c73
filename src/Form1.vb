Imports System.Data.OleDb
Public Class Form1
    Private conexaoBD As OleDbConnection
    Private arquivoBD As String
    Private datSet As DataSet
    Private tabelaBD As String
    Private numeroItem As Integer

    ' Precedimento de carregamento do Banco de Dados para a Treeview
    Private Sub CarregaDados()
        arquivoBD = "C:\dados\NorthWind.mdb"
        Dim _comando As OleDbCommand
        Dim _adataBD As OleDbDataAdapter
        Dim _strConexao As String = "provider=microsoft.jet.oledb.4.0;Password="""";data source=" & _
                arquivoBD
        conexaoBD = New System.Data.OleDb.OleDbConnection
        conexaoBD.ConnectionString = _strConexao
        _comando = New OleDbCommand
        _adataBD = New OleDbDataAdapter

        datSet = New DataSet()
        ' A new load replaces the whole tree, so nodes from an earlier load are not kept.
        tvDados.Nodes.Clear()
        Try
            tabelaBD = "Customers"
            Dim _strSQL As String = "SELECT * FROM " & tabelaBD & " ORDER BY " & _
                    "ContactName"

            _comando.CommandText = _strSQL
            _comando.CommandType = CommandType.Text

            conexaoBD.Open()
            _comando.Connection = conexaoBD
            _adataBD.SelectCommand = _comando
            _adataBD.Fill(datSet, tabelaBD)

            Dim numeroRegistros As Integer = BindingContext(datSet, _
                    tabelaBD).Count
            If numeroRegistros = 0 Then
                MessageBox.Show("Não existe registro no arquivo !", "Sem dados", _
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Else
                ' Defini as raizes da TreeView
                DefineNoRaiz()
            End If

        Catch
            Throw
        Finally
            ' Runs on every exit, including the return for an empty table and a failed Fill.
            conexaoBD.Close()
        End Try
    End Sub

    ' Procedimento para definir a formatação dos nós na TreeView
    Private Sub DefineNoRaiz()
        Try
            tvDados.Nodes.Add("Agenda Telefones")
            tvDados.Nodes(0).Tag = "RootDB"
            ' Image indexes follow ImageList1: 0 for the root, 1 for a contact and 3 for a phone.
            tvDados.Nodes(0).ImageIndex = 0
            tvDados.Nodes(0).SelectedImageIndex = 0
            DefineNomeContato()
            DefineTelefone()
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Erro", MessageBoxButtons.OK, _
                    MessageBoxIcon.Error)
        End Try
    End Sub
    ' Procedimento para incluir Contato no segundo nó
    Private Sub DefineNomeContato()
        Dim I As Integer

        Try
            numeroItem = datSet.Tables(tabelaBD).Rows.Count
            For I = 0 To numeroItem - 1
                ' Columns are read by position from SELECT *, so the table's column order decides
                ' what each index reads. This text must equal the ContactName value, or the lookup
                ' on selection will not find the row.
                tvDados.Nodes(0).Nodes.Add(datSet.Tables(tabelaBD).Rows(I). _
                        ItemArray(2).ToString)
                tvDados.Nodes(0).Nodes(I).Tag = "ContactName"
                tvDados.Nodes(0).Nodes(I).ImageIndex = 1
                tvDados.Nodes(0).Nodes(I).SelectedImageIndex = 1
            Next
        Catch
            Throw
        End Try
    End Sub
    ' Procedimento para incluir Telefone no terceiro nó
    Private Sub DefineTelefone()
        Dim I As Integer

        Try
            For I = 0 To numeroItem - 1
                tvDados.Nodes(0).Nodes(I).Nodes.Add(datSet.Tables(tabelaBD). _
                        Rows(I).ItemArray(9).ToString)
                tvDados.Nodes(0).Nodes(I).Nodes(0).Tag = "Phone"
                tvDados.Nodes(0).Nodes(I).Nodes(0).ImageIndex = 3
                tvDados.Nodes(0).Nodes(I).Nodes(0).SelectedImageIndex = 3
            Next
        Catch
            Throw
        End Try
    End Sub

    Private Sub ExibeRegistros(ByVal Ordem As String, _
            ByVal criterio As String)
        Try
            Dim _vw As New DataView(datSet.Tables(tabelaBD))
            _vw.Sort = Ordem
            ' Find gives a position in the sorted view, so the row is read through the view; the
            ' table's own order can differ from the view's. With no match Find returns -1, and the
            ' row lookup throws into the Catch.
            Dim numeroRegistro As Integer = _vw.Find(criterio)
            BindingContext(datSet, tabelaBD).Position = datSet.Tables(tabelaBD).Rows. _
                    IndexOf(_vw(numeroRegistro).Row)
            txtEmpresa.Text = _vw(numeroRegistro).Row. _
                    ItemArray(1).ToString
            txtEndereco.Text = _vw(numeroRegistro).Row. _
                    ItemArray(4).ToString
            txtCidade.Text = _vw(numeroRegistro).Row. _
                    ItemArray(5).ToString
            txtPais.Text = _vw(numeroRegistro).Row. _
                    ItemArray(8).ToString
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Erro", MessageBoxButtons.OK, _
                    MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub btnCarregar_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles btnCarregar.Click
        Try
            CarregaDados()
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Erro", MessageBoxButtons.OK, _
                    MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnEncerrar_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles btnEncerrar.Click
        Me.Close()
    End Sub

    Private Sub tvDados_AfterSelect(ByVal sender As System.Object, _
            ByVal e As System.Windows.Forms.TreeViewEventArgs) _
            Handles tvDados.AfterSelect
        Try
            ' Only contact nodes sit at level 1, so selecting the root or a phone node fills
            ' nothing.
            If e.Node.Level = 1 Then
                e.Node.Expand()
                ' The sort key is the selected contact node's own Tag, "ContactName", so the view is
                ' searched on the same column whose text each contact node shows.
                ExibeRegistros(CStr(e.Node.Tag), e.Node.Text)
            End If
        Catch
            Throw
        End Try
    End Sub

    Private Sub picExpande_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles picExpande.Click
        tvDados.ExpandAll()
    End Sub

    Private Sub picRetrai_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles picRetrai.Click
        tvDados.CollapseAll()
    End Sub
End Class
