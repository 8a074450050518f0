Imports excel = Microsoft.Office.Interop.Excel
Imports vb = Microsoft.VisualBasic
Imports System.Collections.Generic
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEncerramentoMensalODI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These values are read once, when the form is constructed, so settings changed while the
    ''' screen is open are not seen until it is reopened.
    ''' </summary>
    Dim mes_contabil As String = modPrincipal.getConfig("mes_contabil", "")
    Dim ano_contabil As String = modPrincipal.getConfig("ano_contabil", "")
    Dim banco_almox As String = modPrincipal.getConfig("integracao.bd.almox", "")
    Dim calculo_unitizacao As String = modPrincipal.getConfig("calculo_unitizacao", "")
    Dim imgOK As System.Drawing.Image = My.Resources.accept_mini
    Dim imgErro As System.Drawing.Image = My.Resources.remove_mini
    Dim erro_processamento As Boolean = False

    ''' <summary>
    ''' Field initializers run before this body, so they must not touch controls, which do not exist
    ''' until InitializeComponent returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' InitializeComponent never assigns components, so this check keeps Dispose from
            ' failing on Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Kept in Finally so the base form is disposed even if disposing the components
            ' throws.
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEncerramentoMensalODI))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.gbxAcoes = New System.Windows.Forms.GroupBox()
        Me.dtgAcao = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.tstPrincipalForm = New System.Windows.Forms.ToolStrip()
        Me.btEncerrar = New System.Windows.Forms.ToolStripButton()
        Me.menuSeparador1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btFechar = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dtgProdutos = New System.Windows.Forms.DataGridView()
        Me.id_auxiliar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.id_material = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.unidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btClassificar = New System.Windows.Forms.Button()
        Me.btnImprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.gbxAcoes.SuspendLayout()
        CType(Me.dtgAcao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tstPrincipalForm.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dtgProdutos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gbxAcoes
        '
        Me.gbxAcoes.Controls.Add(Me.dtgAcao)
        Me.gbxAcoes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxAcoes.Location = New System.Drawing.Point(12, 57)
        Me.gbxAcoes.Name = "gbxAcoes"
        Me.gbxAcoes.Size = New System.Drawing.Size(404, 383)
        Me.gbxAcoes.TabIndex = 11
        Me.gbxAcoes.TabStop = False
        Me.gbxAcoes.Text = "Avisos"
        '
        'dtgAcao
        '
        Me.dtgAcao.AllowUserToAddRows = False
        Me.dtgAcao.AllowUserToDeleteRows = False
        Me.dtgAcao.AllowUserToResizeRows = False
        Me.dtgAcao.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtgAcao.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dtgAcao.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dtgAcao.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dtgAcao.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dtgAcao.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dtgAcao.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dtgAcao.DefaultCellStyle = DataGridViewCellStyle2
        Me.dtgAcao.GridColor = System.Drawing.SystemColors.Window
        Me.dtgAcao.Location = New System.Drawing.Point(3, 19)
        Me.dtgAcao.Margin = New System.Windows.Forms.Padding(0)
        Me.dtgAcao.MultiSelect = False
        Me.dtgAcao.Name = "dtgAcao"
        Me.dtgAcao.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dtgAcao.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dtgAcao.RowHeadersVisible = False
        DataGridViewCellStyle4.NullValue = Nothing
        Me.dtgAcao.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dtgAcao.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.dtgAcao.RowTemplate.DefaultCellStyle.Format = "N2"
        Me.dtgAcao.RowTemplate.DefaultCellStyle.NullValue = "0"
        Me.dtgAcao.RowTemplate.Height = 17
        Me.dtgAcao.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dtgAcao.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtgAcao.Size = New System.Drawing.Size(395, 357)
        Me.dtgAcao.StandardTab = True
        Me.dtgAcao.TabIndex = 17
        '
        'Column1
        '
        Me.Column1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column1.HeaderText = "Ação"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.HeaderText = ""
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 20
        '
        'tstPrincipalForm
        '
        Me.tstPrincipalForm.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btEncerrar, Me.menuSeparador1, Me.btnImprimir, Me.ToolStripSeparator1, Me.btFechar})
        Me.tstPrincipalForm.Location = New System.Drawing.Point(0, 0)
        Me.tstPrincipalForm.Name = "tstPrincipalForm"
        Me.tstPrincipalForm.Size = New System.Drawing.Size(881, 54)
        Me.tstPrincipalForm.TabIndex = 12
        Me.tstPrincipalForm.Text = "ToolStrip1"
        '
        'btEncerrar
        '
        Me.btEncerrar.Image = CType(resources.GetObject("btEncerrar.Image"), System.Drawing.Image)
        Me.btEncerrar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btEncerrar.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btEncerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btEncerrar.Name = "btEncerrar"
        Me.btEncerrar.Size = New System.Drawing.Size(54, 51)
        Me.btEncerrar.Text = "&Encerrar"
        Me.btEncerrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btEncerrar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'menuSeparador1
        '
        Me.menuSeparador1.Name = "menuSeparador1"
        Me.menuSeparador1.Size = New System.Drawing.Size(6, 54)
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dtgProdutos)
        Me.GroupBox1.Controls.Add(Me.btClassificar)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(422, 57)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(446, 383)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Materiais para serem classificados"
        '
        'dtgProdutos
        '
        Me.dtgProdutos.AllowUserToAddRows = False
        Me.dtgProdutos.AllowUserToDeleteRows = False
        Me.dtgProdutos.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.dtgProdutos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dtgProdutos.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dtgProdutos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dtgProdutos.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dtgProdutos.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.dtgProdutos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dtgProdutos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id_auxiliar, Me.id_material, Me.descricao, Me.unidade, Me.tipo})
        Me.dtgProdutos.GridColor = System.Drawing.SystemColors.Window
        Me.dtgProdutos.Location = New System.Drawing.Point(6, 19)
        Me.dtgProdutos.Margin = New System.Windows.Forms.Padding(0)
        Me.dtgProdutos.MultiSelect = False
        Me.dtgProdutos.Name = "dtgProdutos"
        Me.dtgProdutos.ReadOnly = True
        Me.dtgProdutos.RowHeadersVisible = False
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.NullValue = Nothing
        Me.dtgProdutos.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dtgProdutos.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.dtgProdutos.RowTemplate.DefaultCellStyle.Format = "N2"
        Me.dtgProdutos.RowTemplate.DefaultCellStyle.NullValue = "0"
        Me.dtgProdutos.RowTemplate.Height = 17
        Me.dtgProdutos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dtgProdutos.Size = New System.Drawing.Size(434, 330)
        Me.dtgProdutos.StandardTab = True
        Me.dtgProdutos.TabIndex = 15
        '
        'id_auxiliar
        '
        Me.id_auxiliar.HeaderText = "id_auxiliar"
        Me.id_auxiliar.Name = "id_auxiliar"
        Me.id_auxiliar.ReadOnly = True
        Me.id_auxiliar.Visible = False
        '
        'id_material
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.id_material.DefaultCellStyle = DataGridViewCellStyle8
        Me.id_material.HeaderText = "Id"
        Me.id_material.Name = "id_material"
        Me.id_material.ReadOnly = True
        Me.id_material.Width = 55
        '
        'descricao
        '
        Me.descricao.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.descricao.HeaderText = "Descrição"
        Me.descricao.Name = "descricao"
        Me.descricao.ReadOnly = True
        '
        'unidade
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.unidade.DefaultCellStyle = DataGridViewCellStyle9
        Me.unidade.HeaderText = "Und"
        Me.unidade.Name = "unidade"
        Me.unidade.ReadOnly = True
        Me.unidade.Width = 40
        '
        'tipo
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.tipo.DefaultCellStyle = DataGridViewCellStyle10
        Me.tipo.HeaderText = "Tipo"
        Me.tipo.Name = "tipo"
        Me.tipo.ReadOnly = True
        Me.tipo.Width = 35
        '
        'btClassificar
        '
        Me.btClassificar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btClassificar.Location = New System.Drawing.Point(343, 352)
        Me.btClassificar.Name = "btClassificar"
        Me.btClassificar.Size = New System.Drawing.Size(97, 24)
        Me.btClassificar.TabIndex = 14
        Me.btClassificar.Text = "&Classificar"
        Me.btClassificar.UseVisualStyleBackColor = True
        '
        'btnImprimir
        '
        Me.btnImprimir.Image = CType(resources.GetObject("btnImprimir.Image"), System.Drawing.Image)
        Me.btnImprimir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnImprimir.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(94, 51)
        Me.btnImprimir.Text = "&Imprimir Avisos"
        Me.btnImprimir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnImprimir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'frmEncerramentoMensalODI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(881, 446)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.tstPrincipalForm)
        Me.Controls.Add(Me.gbxAcoes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmEncerramentoMensalODI"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Encerramento Mensal"
        Me.gbxAcoes.ResumeLayout(False)
        CType(Me.dtgAcao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tstPrincipalForm.ResumeLayout(False)
        Me.tstPrincipalForm.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dtgProdutos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbxAcoes As System.Windows.Forms.GroupBox
    Friend WithEvents tstPrincipalForm As System.Windows.Forms.ToolStrip
    Friend WithEvents btEncerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents menuSeparador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btFechar As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btClassificar As System.Windows.Forms.Button
    Private WithEvents dtgProdutos As System.Windows.Forms.DataGridView
    Friend WithEvents id_auxiliar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents id_material As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descricao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents unidade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents dtgAcao As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents btnImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator

End Class
