<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.tvDados = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.txtEmpresa = New System.Windows.Forms.TextBox()
        Me.txtEndereco = New System.Windows.Forms.TextBox()
        Me.txtCidade = New System.Windows.Forms.TextBox()
        Me.txtPais = New System.Windows.Forms.TextBox()
        Me.Nome = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnCarregar = New System.Windows.Forms.Button()
        Me.btnEncerrar = New System.Windows.Forms.Button()
        Me.picExpande = New System.Windows.Forms.PictureBox()
        Me.picRetrai = New System.Windows.Forms.PictureBox()
        CType(Me.picExpande, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRetrai, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tvDados
        '
        Me.tvDados.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tvDados.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvDados.FullRowSelect = True
        Me.tvDados.ImageIndex = 0
        Me.tvDados.ImageList = Me.ImageList1
        Me.tvDados.ItemHeight = 16
        Me.tvDados.Location = New System.Drawing.Point(13, 28)
        Me.tvDados.Name = "tvDados"
        Me.tvDados.SelectedImageIndex = 0
        Me.tvDados.Size = New System.Drawing.Size(295, 287)
        Me.tvDados.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "agenda.jpg")
        Me.ImageList1.Images.SetKeyName(1, "closebook32.jpg")
        Me.ImageList1.Images.SetKeyName(2, "openbook.jpg")
        Me.ImageList1.Images.SetKeyName(3, "phone48.jpg")
        '
        'txtEmpresa
        '
        Me.txtEmpresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmpresa.Location = New System.Drawing.Point(325, 48)
        Me.txtEmpresa.Name = "txtEmpresa"
        Me.txtEmpresa.Size = New System.Drawing.Size(232, 22)
        Me.txtEmpresa.TabIndex = 1
        '
        'txtEndereco
        '
        Me.txtEndereco.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndereco.Location = New System.Drawing.Point(325, 103)
        Me.txtEndereco.Name = "txtEndereco"
        Me.txtEndereco.Size = New System.Drawing.Size(232, 22)
        Me.txtEndereco.TabIndex = 1
        '
        'txtCidade
        '
        Me.txtCidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCidade.Location = New System.Drawing.Point(325, 159)
        Me.txtCidade.Name = "txtCidade"
        Me.txtCidade.Size = New System.Drawing.Size(232, 22)
        Me.txtCidade.TabIndex = 1
        '
        'txtPais
        '
        Me.txtPais.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPais.Location = New System.Drawing.Point(325, 214)
        Me.txtPais.Name = "txtPais"
        Me.txtPais.Size = New System.Drawing.Size(232, 22)
        Me.txtPais.TabIndex = 1
        '
        'Nome
        '
        Me.Nome.AutoSize = True
        Me.Nome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nome.Location = New System.Drawing.Point(325, 29)
        Me.Nome.Name = "Nome"
        Me.Nome.Size = New System.Drawing.Size(45, 16)
        Me.Nome.TabIndex = 2
        Me.Nome.Text = "Nome"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(325, 87)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Endereço"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(325, 143)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Cidade"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(325, 198)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 16)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Pais"
        '
        'btnCarregar
        '
        Me.btnCarregar.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCarregar.Location = New System.Drawing.Point(328, 284)
        Me.btnCarregar.Name = "btnCarregar"
        Me.btnCarregar.Size = New System.Drawing.Size(100, 47)
        Me.btnCarregar.TabIndex = 3
        Me.btnCarregar.Text = "Carregar"
        Me.btnCarregar.UseVisualStyleBackColor = True
        '
        'btnEncerrar
        '
        Me.btnEncerrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEncerrar.Location = New System.Drawing.Point(457, 284)
        Me.btnEncerrar.Name = "btnEncerrar"
        Me.btnEncerrar.Size = New System.Drawing.Size(100, 47)
        Me.btnEncerrar.TabIndex = 3
        Me.btnEncerrar.Text = "Encerrar"
        Me.btnEncerrar.UseVisualStyleBackColor = True
        '
        'picExpande
        '
        Me.picExpande.Image = CType(resources.GetObject("picExpande.Image"), System.Drawing.Image)
        Me.picExpande.Location = New System.Drawing.Point(13, 316)
        Me.picExpande.Name = "picExpande"
        Me.picExpande.Size = New System.Drawing.Size(26, 22)
        Me.picExpande.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picExpande.TabIndex = 4
        Me.picExpande.TabStop = False
        '
        'picRetrai
        '
        Me.picRetrai.Image = CType(resources.GetObject("picRetrai.Image"), System.Drawing.Image)
        Me.picRetrai.Location = New System.Drawing.Point(282, 317)
        Me.picRetrai.Name = "picRetrai"
        Me.picRetrai.Size = New System.Drawing.Size(26, 22)
        Me.picRetrai.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picRetrai.TabIndex = 4
        Me.picRetrai.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Aqua
        Me.ClientSize = New System.Drawing.Size(573, 344)
        Me.Controls.Add(Me.picRetrai)
        Me.Controls.Add(Me.picExpande)
        Me.Controls.Add(Me.btnEncerrar)
        Me.Controls.Add(Me.btnCarregar)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Nome)
        Me.Controls.Add(Me.txtPais)
        Me.Controls.Add(Me.txtCidade)
        Me.Controls.Add(Me.txtEndereco)
        Me.Controls.Add(Me.txtEmpresa)
        Me.Controls.Add(Me.tvDados)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lista De Contatos"
        CType(Me.picExpande, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRetrai, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tvDados As System.Windows.Forms.TreeView
    Friend WithEvents txtEmpresa As System.Windows.Forms.TextBox
    Friend WithEvents txtEndereco As System.Windows.Forms.TextBox
    Friend WithEvents txtCidade As System.Windows.Forms.TextBox
    Friend WithEvents txtPais As System.Windows.Forms.TextBox
    Friend WithEvents Nome As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnCarregar As System.Windows.Forms.Button
    Friend WithEvents btnEncerrar As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents picExpande As System.Windows.Forms.PictureBox
    Friend WithEvents picRetrai As System.Windows.Forms.PictureBox

End Class
