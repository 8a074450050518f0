' Lets the user pick an order model before working in the main window. On load, the list view is
' filled from cad_modelo_ordem, leaving out the 'NLA' model and sorting by the ordem column, and
' the first row is preselected. Enter, the select button or a double-click stores the chosen code
' and description in global fields. It then fills the header labels of frmPrincipal, updates the
' menu items, re-enables the owner form and closes this form. Ctrl+W or the close button ends the
' whole application instead.
Imports System.Windows.Forms
Public Class frmSisOrdem

    Private sql As String = ""
    Private lvOrdensItens As ListViewItem

    Private Sub frmSisOrdem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MontarListOrdens()
        Me.BringToFront()
    End Sub

    Sub MontarListOrdens()
        Dim Ordens As ADODB.Recordset

        Ordens = New ADODB.Recordset

        sql = "SELECT * FROM vida.cad_modelo_ordem WHERE modelo_ordem <> 'NLA' ORDER BY ordem ASC"

        Call Consultar(sql, Ordens, True, False)

        lvOrdens.Items.Clear()

        Dim strModelo_ordem As String
        Dim strDescricao As String

        With Ordens
            If .RecordCount > 0 Then
                ' Each record becomes one row whose text is the model code and whose single
                ' subitem is the description, so the column order matches what SelecionarOrdem
                ' reads back.
                Do Until .EOF

                    strModelo_ordem = IIf(String.IsNullOrEmpty(.Fields("modelo_ordem").Value.ToString), "", .Fields("modelo_ordem").Value.ToString)
                    strDescricao = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "", .Fields("descricao").Value.ToString)

                    lvOrdensItens = lvOrdens.Items.Add(strModelo_ordem)

                    lvOrdensItens.SubItems.Add(strDescricao)

                    ' Shades every second row, since the count is checked right after each add;
                    ' for example, rows 2 and 4 get Count 2 and 4, which are even.
                    If lvOrdens.Items.Count Mod 2 = 0 Then
                        lvOrdens.Items(lvOrdens.Items.Count - 1).BackColor = Color.WhiteSmoke
                    End If

                    .MoveNext()
                Loop
            End If
            ' The recordset is closed once its rows are copied, whether or not any rows came back.
            If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()
        End With

        lvOrdens.Focus()

        If lvOrdens.Items.Count > 0 Then
            lvOrdens.Items.Item(0).Selected = True
            lvOrdens.Items.Item(0).Focused = True
        End If

    End Sub

    Private Sub ExecutarKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown

        Select Case e.KeyCode()
            Case Keys.Enter
                btnSelecionar.PerformClick()
            Case Keys.W
                ' End stops the entire application at once, not just this form.
                If e.Control Then End
        End Select
    End Sub

    Private Sub btnFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFechar.Click
        End
    End Sub

    Private Sub btnSelecionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelecionar.Click
        SelecionarOrdem()
    End Sub

    Private Sub SelecionarOrdem()
        Dim rst As ADODB.Recordset
        Dim sql As String

        rst = New ADODB.Recordset

        If lvOrdens.SelectedIndices.Count > 0 Then

            ' SubItems(0) holds the item's own text, which is the model code, and SubItems(1)
            ' holds the description added when the list was built.
            gstrModeloOrdem = lvOrdens.SelectedItems(0).SubItems(0).Text
            gstrDescricaoOrdem = lvOrdens.SelectedItems(0).SubItems(1).Text

            sql = "SELECT nome_reduzido FROM empresa"

            If Consultar(sql, rst, True, False) Then
                If rst.RecordCount > 0 Then
                    frmPrincipal.labelNomeEmpresa.Text = rst.Fields("nome_reduzido").Value.ToString
                End If
            End If

            If rst.State = ADODB.ObjectStateEnum.adStateOpen Then rst.Close()

            frmPrincipal.labelHostname.Text = mySqlHostName

            frmPrincipal.labelUsername.Text = usuario.nome
            ' Builds the month/year label from configuration values; with both unset and the empty
            ' defaults it shows only "/".
            frmPrincipal.labelMesAno.Text = getConfig("MES_CONTABIL", "") & "/" & getConfig("ANO_CONTABIL", "")

            frmPrincipal.labelOrdem.Text = gstrModeloOrdem & " - " & gstrDescricaoOrdem

            ControlarItensMenu()

            ' Re-enables the owner form before closing, so the main window becomes usable again
            ' once the choice is made.
            Owner.Enabled = True

            Close()

        Else
            MsgBox("É necessário selecionar pelo menos um tipo de Ordem.", MsgBoxStyle.Information, "Atenção!")
        End If
    End Sub

    Private Sub lvOrdens_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvOrdens.DoubleClick
        SelecionarOrdem()
    End Sub

    Private Sub lvOrdens_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles lvOrdens.KeyDown
        ' Ctrl+W pressed inside the list view goes through the close button, which also ends the
        ' application.
        If e.Control AndAlso e.KeyCode = Keys.W Then
            btnFechar.PerformClick()
        End If
    End Sub

End Class
