<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadTipoOrdem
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCadTipoOrdem))
        Me.tstPrincipalForm = New System.Windows.Forms.ToolStrip
        Me.btNovo = New System.Windows.Forms.ToolStripButton
        Me.btSalvar = New System.Windows.Forms.ToolStripButton
        Me.btExcluir = New System.Windows.Forms.ToolStripButton
        Me.menuSeparador1 = New System.Windows.Forms.ToolStripSeparator
        Me.btPesquisar = New System.Windows.Forms.ToolStripButton
        Me.menuSeparador2 = New System.Windows.Forms.ToolStripSeparator
        Me.btFechar = New System.Windows.Forms.ToolStripButton
        Me.gbxDados = New System.Windows.Forms.GroupBox
        Me.txtId_tipo_ordem = New System.Windows.Forms.TextBox
        Me.lblId_tipo_ordem = New System.Windows.Forms.Label
        Me.btPesConta = New System.Windows.Forms.Button
        Me.txtDescr_conta = New System.Windows.Forms.TextBox
        Me.txtCod_conta = New System.Windows.Forms.MaskedTextBox
        Me.lblCod_conta = New System.Windows.Forms.Label
        Me.txtCod_tipo_ordem = New System.Windows.Forms.TextBox
        Me.txtDescricao = New System.Windows.Forms.TextBox
        Me.lblDescr = New System.Windows.Forms.Label
        Me.lblCod_tipo_ordem = New System.Windows.Forms.Label
        Me.tstPrincipalForm.SuspendLayout()
        Me.gbxDados.SuspendLayout()
        Me.SuspendLayout()
        '
        'tstPrincipalForm
        '
        Me.tstPrincipalForm.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btNovo, Me.btSalvar, Me.btExcluir, Me.menuSeparador1, Me.btPesquisar, Me.menuSeparador2, Me.btFechar})
        Me.tstPrincipalForm.Location = New System.Drawing.Point(0, 0)
        Me.tstPrincipalForm.Name = "tstPrincipalForm"
        Me.tstPrincipalForm.Size = New System.Drawing.Size(721, 54)
        Me.tstPrincipalForm.TabIndex = 9
        Me.tstPrincipalForm.Text = "ToolStrip1"
        '
        'btNovo
        '
        Me.btNovo.Image = CType(resources.GetObject("btNovo.Image"), System.Drawing.Image)
        Me.btNovo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btNovo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btNovo.Name = "btNovo"
        Me.btNovo.Size = New System.Drawing.Size(40, 51)
        Me.btNovo.Text = "&Novo"
        Me.btNovo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btNovo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btSalvar
        '
        Me.btSalvar.Image = CType(resources.GetObject("btSalvar.Image"), System.Drawing.Image)
        Me.btSalvar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btSalvar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btSalvar.Name = "btSalvar"
        Me.btSalvar.Size = New System.Drawing.Size(42, 51)
        Me.btSalvar.Text = "&Salvar"
        Me.btSalvar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btSalvar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btExcluir
        '
        Me.btExcluir.Image = CType(resources.GetObject("btExcluir.Image"), System.Drawing.Image)
        Me.btExcluir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btExcluir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btExcluir.Name = "btExcluir"
        Me.btExcluir.Size = New System.Drawing.Size(45, 51)
        Me.btExcluir.Text = "&Excluir"
        Me.btExcluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btExcluir.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'menuSeparador1
        '
        Me.menuSeparador1.Name = "menuSeparador1"
        Me.menuSeparador1.Size = New System.Drawing.Size(6, 54)
        '
        'btPesquisar
        '
        Me.btPesquisar.Image = CType(resources.GetObject("btPesquisar.Image"), System.Drawing.Image)
        Me.btPesquisar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btPesquisar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btPesquisar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btPesquisar.Name = "btPesquisar"
        Me.btPesquisar.Size = New System.Drawing.Size(61, 51)
        Me.btPesquisar.Text = "&Pesquisar"
        Me.btPesquisar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btPesquisar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'menuSeparador2
        '
        Me.menuSeparador2.Name = "menuSeparador2"
        Me.menuSeparador2.Size = New System.Drawing.Size(6, 54)
        '
        'btFechar
        '
        Me.btFechar.Image = CType(resources.GetObject("btFechar.Image"), System.Drawing.Image)
        Me.btFechar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btFechar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btFechar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btFechar.Name = "btFechar"
        Me.btFechar.Size = New System.Drawing.Size(46, 51)
        Me.btFechar.Text = "&Fechar"
        Me.btFechar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btFechar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'gbxDados
        '
        Me.gbxDados.Controls.Add(Me.txtId_tipo_ordem)
        Me.gbxDados.Controls.Add(Me.lblId_tipo_ordem)
        Me.gbxDados.Controls.Add(Me.btPesConta)
        Me.gbxDados.Controls.Add(Me.txtDescr_conta)
        Me.gbxDados.Controls.Add(Me.txtCod_conta)
        Me.gbxDados.Controls.Add(Me.lblCod_conta)
        Me.gbxDados.Controls.Add(Me.txtCod_tipo_ordem)
        Me.gbxDados.Controls.Add(Me.txtDescricao)
        Me.gbxDados.Controls.Add(Me.lblDescr)
        Me.gbxDados.Controls.Add(Me.lblCod_tipo_ordem)
        Me.gbxDados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxDados.Location = New System.Drawing.Point(12, 57)
        Me.gbxDados.Name = "gbxDados"
        Me.gbxDados.Size = New System.Drawing.Size(697, 106)
        Me.gbxDados.TabIndex = 0
        Me.gbxDados.TabStop = False
        Me.gbxDados.Text = "Dados do Tipo de Ordem"
        '
        'txtId_tipo_ordem
        '
        Me.txtId_tipo_ordem.BackColor = System.Drawing.SystemColors.Control
        Me.txtId_tipo_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtId_tipo_ordem.Location = New System.Drawing.Point(70, 21)
        Me.txtId_tipo_ordem.Name = "txtId_tipo_ordem"
        Me.txtId_tipo_ordem.ReadOnly = True
        Me.txtId_tipo_ordem.Size = New System.Drawing.Size(55, 20)
        Me.txtId_tipo_ordem.TabIndex = 10
        Me.txtId_tipo_ordem.TabStop = False
        Me.txtId_tipo_ordem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblId_tipo_ordem
        '
        Me.lblId_tipo_ordem.AutoSize = True
        Me.lblId_tipo_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblId_tipo_ordem.Location = New System.Drawing.Point(6, 24)
        Me.lblId_tipo_ordem.Name = "lblId_tipo_ordem"
        Me.lblId_tipo_ordem.Size = New System.Drawing.Size(19, 13)
        Me.lblId_tipo_ordem.TabIndex = 9
        Me.lblId_tipo_ordem.Text = "Id:"
        '
        'btPesConta
        '
        Me.btPesConta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesConta.Image = CType(resources.GetObject("btPesConta.Image"), System.Drawing.Image)
        Me.btPesConta.Location = New System.Drawing.Point(295, 70)
        Me.btPesConta.Name = "btPesConta"
        Me.btPesConta.Size = New System.Drawing.Size(24, 24)
        Me.btPesConta.TabIndex = 7
        Me.btPesConta.TabStop = False
        Me.btPesConta.UseVisualStyleBackColor = True
        '
        'txtDescr_conta
        '
        Me.txtDescr_conta.BackColor = System.Drawing.SystemColors.Control
        Me.txtDescr_conta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescr_conta.Location = New System.Drawing.Point(325, 73)
        Me.txtDescr_conta.MaxLength = 150
        Me.txtDescr_conta.Name = "txtDescr_conta"
        Me.txtDescr_conta.ReadOnly = True
        Me.txtDescr_conta.Size = New System.Drawing.Size(366, 20)
        Me.txtDescr_conta.TabIndex = 8
        Me.txtDescr_conta.TabStop = False
        Me.txtDescr_conta.Tag = ""
        '
        'txtCod_conta
        '
        Me.txtCod_conta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCod_conta.Location = New System.Drawing.Point(70, 73)
        Me.txtCod_conta.Name = "txtCod_conta"
        Me.txtCod_conta.Size = New System.Drawing.Size(219, 20)
        Me.txtCod_conta.TabIndex = 6
        Me.txtCod_conta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCod_conta
        '
        Me.lblCod_conta.AutoSize = True
        Me.lblCod_conta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCod_conta.Location = New System.Drawing.Point(6, 76)
        Me.lblCod_conta.Name = "lblCod_conta"
        Me.lblCod_conta.Size = New System.Drawing.Size(38, 13)
        Me.lblCod_conta.TabIndex = 5
        Me.lblCod_conta.Text = "Conta:"
        '
        'txtCod_tipo_ordem
        '
        Me.txtCod_tipo_ordem.BackColor = System.Drawing.SystemColors.Window
        Me.txtCod_tipo_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCod_tipo_ordem.Location = New System.Drawing.Point(70, 47)
        Me.txtCod_tipo_ordem.MaxLength = 6
        Me.txtCod_tipo_ordem.Name = "txtCod_tipo_ordem"
        Me.txtCod_tipo_ordem.Size = New System.Drawing.Size(55, 20)
        Me.txtCod_tipo_ordem.TabIndex = 2
        Me.txtCod_tipo_ordem.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDescricao
        '
        Me.txtDescricao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricao.Location = New System.Drawing.Point(195, 47)
        Me.txtDescricao.MaxLength = 150
        Me.txtDescricao.Name = "txtDescricao"
        Me.txtDescricao.Size = New System.Drawing.Size(496, 20)
        Me.txtDescricao.TabIndex = 4
        Me.txtDescricao.Tag = ""
        '
        'lblDescr
        '
        Me.lblDescr.AutoSize = True
        Me.lblDescr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescr.Location = New System.Drawing.Point(131, 50)
        Me.lblDescr.Name = "lblDescr"
        Me.lblDescr.Size = New System.Drawing.Size(58, 13)
        Me.lblDescr.TabIndex = 3
        Me.lblDescr.Text = "Descrição:"
        '
        'lblCod_tipo_ordem
        '
        Me.lblCod_tipo_ordem.AutoSize = True
        Me.lblCod_tipo_ordem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCod_tipo_ordem.Location = New System.Drawing.Point(6, 50)
        Me.lblCod_tipo_ordem.Name = "lblCod_tipo_ordem"
        Me.lblCod_tipo_ordem.Size = New System.Drawing.Size(43, 13)
        Me.lblCod_tipo_ordem.TabIndex = 1
        Me.lblCod_tipo_ordem.Text = "Codigo:"
        '
        'frmCadTipoOrdem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(721, 173)
        Me.Controls.Add(Me.gbxDados)
        Me.Controls.Add(Me.tstPrincipalForm)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmCadTipoOrdem"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de Tipos de Ordens"
        Me.tstPrincipalForm.ResumeLayout(False)
        Me.tstPrincipalForm.PerformLayout()
        Me.gbxDados.ResumeLayout(False)
        Me.gbxDados.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tstPrincipalForm As System.Windows.Forms.ToolStrip
    Friend WithEvents btNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents menuSeparador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents menuSeparador2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents gbxDados As System.Windows.Forms.GroupBox
    Friend WithEvents txtCod_tipo_ordem As System.Windows.Forms.TextBox
    Friend WithEvents txtDescricao As System.Windows.Forms.TextBox
    Friend WithEvents lblDescr As System.Windows.Forms.Label
    Friend WithEvents lblCod_tipo_ordem As System.Windows.Forms.Label
    Friend WithEvents lblCod_conta As System.Windows.Forms.Label
    Friend WithEvents txtCod_conta As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtDescr_conta As System.Windows.Forms.TextBox
    Friend WithEvents btPesConta As System.Windows.Forms.Button
    Friend WithEvents txtId_tipo_ordem As System.Windows.Forms.TextBox
    Friend WithEvents lblId_tipo_ordem As System.Windows.Forms.Label
End Class
