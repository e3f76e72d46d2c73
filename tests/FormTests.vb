<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The tests run one at a time because each one sets the process-wide JET_DRIVE_FOLDER variable and
''' searches Application.OpenForms, so two tests running together would see each other's folders and
''' windows.
''' </summary>
Public Class FormTests
    ' Makes the main form as the program's start does: My.Application's OnCreateMainForm.
    Private Function StartForm() As Form1
        Dim app As New TreeView_BD.My.MyApplication()
        Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
        ' OnCreateMainForm and MainForm are not public, so reflection with Instance and NonPublic
        ' is used. Calling the method builds the Form1 instance that the MainForm property then
        ' returns.
        app.GetType().GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
        Dim form As Form1 = CType(app.GetType().GetProperty("MainForm", flags).GetValue(app), Form1)
        form.Show()
        ' Pumps the messages that Show has queued, so the form has handled them before the test
        ' touches its controls.
        Application.DoEvents()
        Return form
    End Function

    ' A new temp folder that stands for drive C: for the OLE DB stand-in.
    Private Function NewDrive() As String
        ' A random folder name gives each test its own empty drive, so a database made by an
        ' earlier test is never found.
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Path.Combine(folder, "dados"))
        ' When the connection opens, the text after the drive letter's colon is appended to this
        ' folder, with backslashes turned into slashes. For example, C:\dados\NorthWind.mdb
        ' becomes folder & "/dados/NorthWind.mdb".
        Environment.SetEnvironmentVariable("JET_DRIVE_FOLDER", folder)
        Return folder
    End Function

    ' Makes C:\dados\NorthWind.mdb from the shipped script, then runs sql on it with @id bound to id.
    Private Sub MakeDatabase(Optional sql As String = "", Optional id As String = Nothing)
        ' This connection has no FailIfMissing setting, so opening it creates the file that Form1
        ' will later open.
        Dim arquivo As String = Path.Combine(NewDrive(), "dados", "NorthWind.mdb")
        Dim script As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "NorthWind.sql")
        Using conexao As New SqliteConnection("Data Source=" & arquivo)
            conexao.Open()
            ' The script and sql are run as one command, so the extra statements act on tables and
            ' rows the script has just made. With the default empty sql, only the script runs.
            Using comando As New SqliteCommand(File.ReadAllText(script) & sql, conexao)
                ' @id is bound even when sql does not use it.
                comando.Parameters.AddWithValue("@id", id)
                comando.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ' Runs action; a timer closes the modal box it opens. Returns the box's caption, or Nothing.
    Private Function BoxDuring(ByVal action As Action) As String
        Dim caption As String = Nothing
        ' The Tick handler runs on the UI thread only while a message loop is pumping, as a modal
        ' box's loop does. If action opens no box, it returns before any tick and caption stays
        ' Nothing.
        Using timer As New Timer()
            timer.Interval = 100
            AddHandler timer.Tick,
                Sub()
                    ' The first open form that is not a Form1 is taken to be the box. Its caption
                    ' is kept and it is closed, which lets action return.
                    For Each aberto As Form In Application.OpenForms
                        If Not TypeOf aberto Is Form1 Then
                            caption = aberto.Text
                            aberto.Close()
                            Exit For
                        End If
                    Next
                End Sub
            timer.Start()
            action()
        End Using
        Return caption
    End Function

    ' Presses Carregar, which must open no box.
    Private Sub Carregar(ByVal form As Form1)
        ' Nothing here means the click ran to its end without any box appearing.
        Assert.Null(BoxDuring(AddressOf form.btnCarregar.PerformClick))
    End Sub

    Private Function Detalhes(ByVal form As Form1) As String()
        ' The order is company, address, city and country, matching the expected arrays in the
        ' tests below.
        Return {form.txtEmpresa.Text, form.txtEndereco.Text, form.txtCidade.Text, form.txtPais.Text}
    End Function

    <Fact>
    Public Sub StartShowsTheFormWithItsControlsAndImages()
        Using form As Form1 = StartForm()
            Assert.Equal("Lista De Contatos", form.Text)
            Assert.Equal(4, form.ImageList1.Images.Count)
            Assert.Same(form.ImageList1, form.tvDados.ImageList)
            Assert.NotNull(form.picExpande.Image)
            Assert.NotNull(form.picRetrai.Image)
            Assert.Equal("Carregar", form.btnCarregar.Text)
            Assert.Equal("Encerrar", form.btnEncerrar.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CarregarBuildsAContactNodePerCustomerWithItsPhone()
        MakeDatabase()
        Using form As Form1 = StartForm()
            Carregar(form)
            ' A second press rebuilds the same tree instead of adding to the first one.
            Carregar(form)
            ' Assert.Single fails if the second press added a second root instead of rebuilding
            ' the tree.
            Dim raiz As TreeNode = Assert.Single(form.tvDados.Nodes.Cast(Of TreeNode)())
            Assert.Equal("Agenda Telefones", raiz.Text)
            Assert.Equal(0, raiz.ImageIndex)
            Dim contatos As TreeNode() = raiz.Nodes.Cast(Of TreeNode)().ToArray()
            ' Ordered by ContactName without regard to case, as Jet orders it.
            Assert.Equal({"Ana Souza", "Beatriz Lopes", "carlos Mendes", "Joana Ribeiro",
                          "Marcos Farias", "Rui Almeida"},
                         contatos.Select(Function(n) n.Text))
            ' Each contact must have exactly one child, its phone, listed in the same order as the
            ' contacts above.
            Assert.Equal({"(11) 3061-2200", "21 342 9900", "(21) 2543-7788", "(81) 3224-1100",
                          "(51) 3221-5566", "22 208 4411"},
                         contatos.Select(Function(n) Assert.Single(n.Nodes.Cast(Of TreeNode)()).Text))
            Assert.All(contatos, Sub(n) Assert.Equal(1, n.ImageIndex))
            ' This checks the image index of the first contact's phone node only.
            Assert.Equal(3, raiz.Nodes(0).Nodes(0).ImageIndex)
        End Using
    End Sub

    <Fact>
    Public Sub CarregarOnAnEmptyTableSaysSoAndBuildsNoTree()
        MakeDatabase("DELETE FROM Customers;")
        Using form As Form1 = StartForm()
            Assert.Equal("Sem dados", BoxDuring(AddressOf form.btnCarregar.PerformClick))
            Assert.Empty(form.tvDados.Nodes)
        End Using
    End Sub

    <Fact>
    Public Sub CarregarOnAMissingDatabaseShowsTheError()
        ' The folder exists but holds no database file.
        Dim drive As String = NewDrive()
        Using form As Form1 = StartForm()
            Assert.Equal("Erro", BoxDuring(AddressOf form.btnCarregar.PerformClick))
            Assert.Empty(form.tvDados.Nodes)
        End Using
        ' Because the connection opens with FailIfMissing=True, the failed open leaves dados empty
        ' instead of creating a blank database.
        Assert.Empty(Directory.GetFiles(Path.Combine(drive, "dados")))
    End Sub

    <Fact>
    Public Sub SelectingAContactShowsItsOwnDetails()
        MakeDatabase()
        Using form As Form1 = StartForm()
            Carregar(form)
            Dim contatos As TreeNodeCollection = form.tvDados.Nodes(0).Nodes
            ' Setting SelectedNode raises the tree's selection events as a user would. Index 3 in
            ' the sorted list is Joana Ribeiro, and selecting the node also expands it.
            Assert.Null(BoxDuring(Sub() form.tvDados.SelectedNode = contatos(3)))
            Assert.True(contatos(3).IsExpanded)
            Assert.Equal({"Padaria Estrela", "Rua das Flores 12", "Recife", "Brasil"}, Detalhes(form))
            ' A second selection must replace all four details, not just add to them.
            Assert.Null(BoxDuring(Sub() form.tvDados.SelectedNode = contatos(5)))
            Assert.Equal({"Vinhos do Douro", "Rua do Infante 8", "Porto", "Portugal"}, Detalhes(form))
        End Using
    End Sub

    <Fact>
    Public Sub SelectingTheRootOrAPhoneShowsNothing()
        MakeDatabase()
        Using form As Form1 = StartForm()
            Carregar(form)
            Assert.Null(BoxDuring(Sub() form.tvDados.SelectedNode = form.tvDados.Nodes(0)))
            ' Nodes(2).Nodes(0) is the phone node under carlos Mendes.
            Assert.Null(BoxDuring(Sub() form.tvDados.SelectedNode = form.tvDados.Nodes(0).Nodes(2).Nodes(0)))
            Assert.Equal({"", "", "", ""}, Detalhes(form))
        End Using
    End Sub

    <Fact>
    Public Sub SelectingTheOnlyContactShowsItsDetails()
        ' Every customer except MERCA is deleted, so exactly one contact node remains.
        MakeDatabase("DELETE FROM Customers WHERE CustomerID <> @id;", "MERCA")
        Using form As Form1 = StartForm()
            Carregar(form)
            Assert.Null(BoxDuring(Sub() form.tvDados.SelectedNode = form.tvDados.Nodes(0).Nodes(0)))
            Assert.Equal({"Mercado Central", "Rua Augusta 1500", "São Paulo", "Brasil"}, Detalhes(form))
        End Using
    End Sub

    <Fact>
    Public Sub ThePicturesExpandAndCollapseTheWholeTree()
        MakeDatabase()
        Using form As Form1 = StartForm()
            Carregar(form)
            ' Control.OnClick is protected. Invoking it raises the PictureBox's Click event
            ' without needing a mouse.
            Dim clique As MethodInfo = GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic)
            ' The array holds every contact node plus the root.
            Dim nos As TreeNode() = form.tvDados.Nodes(0).Nodes.Cast(Of TreeNode)().Concat({form.tvDados.Nodes(0)}).ToArray()
            clique.Invoke(form.picExpande, {EventArgs.Empty})
            Assert.All(nos, Sub(n) Assert.True(n.IsExpanded))
            clique.Invoke(form.picRetrai, {EventArgs.Empty})
            Assert.All(nos, Sub(n) Assert.False(n.IsExpanded))
        End Using
    End Sub

    <Fact>
    Public Sub EncerrarClosesTheForm()
        ' No Using block is needed here, because Close on a form shown with Show disposes it, and
        ' that is what IsDisposed confirms.
        Dim form As Form1 = StartForm()
        form.btnEncerrar.PerformClick()
        Assert.True(form.IsDisposed)
    End Sub
End Class
