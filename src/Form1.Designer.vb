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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.lstDados = New System.Windows.Forms.ListBox()
        Me.btnLista = New System.Windows.Forms.Button()
        Me.btnProcurar = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.txtXML = New System.Windows.Forms.TextBox()
        Me.txtBusca = New System.Windows.Forms.TextBox()
        Me.btnSalvar = New System.Windows.Forms.Button()
        Me.btnAlterar = New System.Windows.Forms.Button()
        Me.txtCriterio = New System.Windows.Forms.TextBox()
        Me.txtNovoValor = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lstDados
        '
        Me.lstDados.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDados.FormattingEnabled = True
        Me.lstDados.ItemHeight = 25
        Me.lstDados.Location = New System.Drawing.Point(24, 202)
        Me.lstDados.Name = "lstDados"
        Me.lstDados.Size = New System.Drawing.Size(612, 279)
        Me.lstDados.TabIndex = 0
        '
        'btnLista
        '
        Me.btnLista.Location = New System.Drawing.Point(24, 487)
        Me.btnLista.Name = "btnLista"
        Me.btnLista.Size = New System.Drawing.Size(110, 31)
        Me.btnLista.TabIndex = 1
        Me.btnLista.Text = "Listar nomes "
        Me.btnLista.UseVisualStyleBackColor = True
        '
        'btnProcurar
        '
        Me.btnProcurar.Location = New System.Drawing.Point(140, 487)
        Me.btnProcurar.Name = "btnProcurar"
        Me.btnProcurar.Size = New System.Drawing.Size(121, 31)
        Me.btnProcurar.TabIndex = 1
        Me.btnProcurar.Text = "Procurar Livro"
        Me.btnProcurar.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.Location = New System.Drawing.Point(561, 487)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(75, 31)
        Me.btnSair.TabIndex = 1
        Me.btnSair.Text = "Sair"
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'txtXML
        '
        Me.txtXML.BackColor = System.Drawing.SystemColors.Info
        Me.txtXML.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXML.Location = New System.Drawing.Point(24, 12)
        Me.txtXML.Multiline = True
        Me.txtXML.Name = "txtXML"
        Me.txtXML.Size = New System.Drawing.Size(612, 183)
        Me.txtXML.TabIndex = 2
        Me.txtXML.Text = resources.GetString("txtXML.Text")
        '
        'txtBusca
        '
        Me.txtBusca.Location = New System.Drawing.Point(267, 491)
        Me.txtBusca.Name = "txtBusca"
        Me.txtBusca.Size = New System.Drawing.Size(141, 22)
        Me.txtBusca.TabIndex = 3
        Me.txtBusca.Text = "Coding"
        '
        'btnSalvar
        '
        Me.btnSalvar.Location = New System.Drawing.Point(447, 490)
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(108, 28)
        Me.btnSalvar.TabIndex = 4
        Me.btnSalvar.Text = "Salvar XML"
        Me.btnSalvar.UseVisualStyleBackColor = True
        '
        'btnAlterar
        '
        Me.btnAlterar.Location = New System.Drawing.Point(24, 530)
        Me.btnAlterar.Name = "btnAlterar"
        Me.btnAlterar.Size = New System.Drawing.Size(211, 32)
        Me.btnAlterar.TabIndex = 5
        Me.btnAlterar.Text = "Alterar Documento XML"
        Me.btnAlterar.UseVisualStyleBackColor = True
        '
        'txtCriterio
        '
        Me.txtCriterio.Location = New System.Drawing.Point(241, 536)
        Me.txtCriterio.Name = "txtCriterio"
        Me.txtCriterio.Size = New System.Drawing.Size(395, 22)
        Me.txtCriterio.TabIndex = 6
        Me.txtCriterio.Text = "Coding Techniques for Microsoft Visual Basic"
        '
        'txtNovoValor
        '
        Me.txtNovoValor.Location = New System.Drawing.Point(242, 571)
        Me.txtNovoValor.Name = "txtNovoValor"
        Me.txtNovoValor.Size = New System.Drawing.Size(395, 22)
        Me.txtNovoValor.TabIndex = 7
        Me.txtNovoValor.Text = "Paulo Andrade"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(110, 576)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 17)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Novo Valor (autor)"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(657, 601)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtNovoValor)
        Me.Controls.Add(Me.txtCriterio)
        Me.Controls.Add(Me.btnAlterar)
        Me.Controls.Add(Me.btnSalvar)
        Me.Controls.Add(Me.txtBusca)
        Me.Controls.Add(Me.txtXML)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.btnProcurar)
        Me.Controls.Add(Me.btnLista)
        Me.Controls.Add(Me.lstDados)
        Me.Name = "Form1"
        Me.Text = "XML Literals"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstDados As System.Windows.Forms.ListBox
    Friend WithEvents btnLista As System.Windows.Forms.Button
    Friend WithEvents btnProcurar As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents txtXML As System.Windows.Forms.TextBox
    Friend WithEvents txtBusca As System.Windows.Forms.TextBox
    Friend WithEvents btnSalvar As System.Windows.Forms.Button
    Friend WithEvents btnAlterar As System.Windows.Forms.Button
    Friend WithEvents txtCriterio As System.Windows.Forms.TextBox
    Friend WithEvents txtNovoValor As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
