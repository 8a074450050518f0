''' <summary>
''' Lets the user pick a sector through the shared search form, shows its id and description, and
''' prints a sector report. The setor button sets up frmCadPesquisa for cad_setor and shows it owned
''' by this form. When this form's Enabled turns true, the first selected search row is loaded
''' through BuscaDadosSetor. Printing queries cad_setor, filtered by the id box when filled, and
''' hands a Crystal Reports document to a viewer form.
''' </summary>
Public Class frmRelUsuario

    Private pstrSQL As String = ""


    ''' <summary>
    ''' Acts only when Enabled becomes true, a search row is selected, and the search's first table
    ''' is cad_setor, so selections from other searches are ignored.
    ''' </summary>
    Private Sub ExecutarEnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        Dim strTabela As Object

        If Me.Enabled = True Then

            If frmCadPesquisa.lvResultado.SelectedItems.Count > 0 Then
                strTabela = frmCadPesquisa.BuscarPrimeiraTabela()

                If strTabela = "cad_setor" Then
                    ' The first subitem's text goes into an Integer parameter, so it must convert
                    ' to a number.
                    BuscaDadosSetor(frmCadPesquisa.lvResultado.SelectedItems(0).SubItems(0).Text)
                End If
            End If

        End If

    End Sub

    Private Sub btnSetor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSetor.Click
        frmCadPesquisa.SetarDadosPesquisa("cad_setor", "", "", "")
        frmCadPesquisa.Show(Me)
    End Sub


#Region "Busca de Dados"

    ''' <summary>
    ''' The id is concatenated into the SQL, and the Integer type keeps it numeric. Each row
    ''' overwrites both text boxes, so the last row wins. With no rows, only the description is
    ''' cleared and the id box keeps its text.
    ''' </summary>
    Public Sub BuscaDadosSetor(ByVal astrParam As Integer)
        Dim rcsRecordset As New ADODB.Recordset

        pstrSQL = "SELECT * FROM cad_setor WHERE id_setor = " & astrParam

        Consultar(pstrSQL, rcsRecordset, True, False)

        With rcsRecordset
            If .RecordCount > 0 Then
                While Not .EOF
                    txtId_setor.Text = IIf(String.IsNullOrEmpty(.Fields("id_setor").Value.ToString), "", .Fields("id_setor").Value.ToString)
                    txtDescr_setor.Text = IIf(String.IsNullOrEmpty(.Fields("descricao").Value.ToString), "", .Fields("descricao").Value.ToString)
                    .MoveNext()
                End While

            Else
                txtDescr_setor.Text = ""

            End If

            ' The recordset is closed only if it is still open after the read.
            If .State = ADODB.ObjectStateEnum.adStateOpen Then .Close()

        End With

    End Sub

#End Region


    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Dim crpRelatorio As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim strSQL As String = ""
        Dim rcsCabecRelat As New ADODB.Recordset
        Dim rcsDadosRelat As New ADODB.Recordset
        Dim intI As Integer = 0
        Dim strDescr_insert As String = ""
        Dim strDescr_delete As String = ""

        setProgressBar(pgbStatus)

        strSQL = "SELECT id_setor, descricao, sigla FROM cad_setor"

        ' If TryParse fails, intId_setor stays 0, so text like "abc" produces "where id_setor =
        ' 0".
        If txtId_setor.Text <> "" Then
            Dim intId_setor As Integer = 0
            Integer.TryParse(txtId_setor.Text, intId_setor)
            strSQL &= " where id_setor = " & intId_setor
        End If
        strSQL &= " order by id_setor"

        If Consultar(strSQL, rcsDadosRelat, True, False) Then
            If rcsDadosRelat.RecordCount > 0 Then
                crpRelatorio.Load(Application.StartupPath & "\rel\relSetor.rpt")
                crpRelatorio.SetDataSource(rcsDadosRelat)
                ' The header subreport gets its own data source, separate from the main sector
                ' rows.
                crpRelatorio.Subreports.Item("relCabecPadraoR.rpt").SetDataSource(getCabecalhoRelatorio)

                crpRelatorio.SetParameterValue("p_titulo", "Relatório de Usuários")
                crpRelatorio.SetParameterValue("p_label", gstrModeloOrdem & " - " & gstrDescricaoOrdem)
                crpRelatorio.SetParameterValue("p_descricao", "")

                Dim frmVisualizador As New frmRelatorio

                ' On success the document is not disposed here and goes to the viewer through
                ' cryRpt.
                frmVisualizador.cryRpt = crpRelatorio
                frmVisualizador.Show(Me)
            Else
                closeProgressBar()
                MsgBox("Nenhum resultado encontrado", vbInformation, "Atenção")
                crpRelatorio.Dispose()

            End If

            rcsDadosRelat.Close()

        Else
            ' When Consultar reports failure, only the unused report document is released.
            crpRelatorio.Dispose()
        End If

    End Sub

    Private Sub btLimpar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click

        LimparCamposDoForm(Me, txtId_setor)

    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmRelUsuario_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()

        ElseIf e.Control = True And e.KeyCode = Keys.P Then
            btImprimir.PerformClick()

        ElseIf e.Control = True And e.KeyCode = Keys.N Then
            btNovo.PerformClick()

        ElseIf e.KeyCode = Keys.Enter Then
            ' Enter is turned into a Tab keystroke, so focus moves to the next control.
            System.Windows.Forms.SendKeys.Send("{TAB}")

        End If

    End Sub

    Private Sub frmRelUsuario_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


    End Sub
End Class
