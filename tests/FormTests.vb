<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class FormTests
    ' Makes the main form as the program's start does: My.Application's OnCreateMainForm.
    Private Function StartForm() As Form1
        Dim app As New TreeView_BD.My.MyApplication()
        Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
        app.GetType().GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
        Dim form As Form1 = CType(app.GetType().GetProperty("MainForm", flags).GetValue(app), Form1)
        form.Show()
        Application.DoEvents()
        Return form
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
End Class
