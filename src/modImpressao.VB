Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine

Module modImpressao

    ''' <summary>
    ''' Imprime Aviso de Emissão Conta ONS (dados da ordem de conclusão)
    ''' </summary>
    Public Sub ImprimirAcoc(ByVal pFormOrigem As Form, ByVal pIdOrdem As Integer)
        Dim strSQL As String = ""
        Dim rsTemp As ADODB.Recordset = New ADODB.Recordset
        Dim rpt As ReportDocument = New ReportDocument
        Dim strDtRelig As String = ""

        strSQL = "SELECT b.cod_tipo_ordem, a.descricao, a.sub_ordem, a.dt_inicio, a.dt_fim, a.acoc_dt_emissao, a.acoc_obs, a.descr_detalhada, a.cod_conta, a.acoc_dt_energizacao "
        strSQL = strSQL & "FROM cad_ordem AS a, cad_tipo_ordem AS b "
        strSQL = strSQL & "WHERE a.id_tipo_ordem = b.id_tipo_ordem "
        strSQL = strSQL & "AND id_ordem = " & pIdOrdem & " "

        If Consultar(strSQL, rsTemp, True, False) Then
            If rsTemp.RecordCount > 0 Then

                Try
                    rpt.Load(Path() & "\rel\relEmissaoACOC.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `relEmissaoACOC.rpt`!", vbExclamation)
                    Exit Sub
                End Try

                If Not IsDBNull(rsTemp.Fields("acoc_dt_energizacao").Value) Then
                    strDtRelig = Format(rsTemp.Fields("acoc_dt_energizacao").Value, "dd/MM/yyyy")
                End If

                rpt.SetDataSource(rsTemp)
                rpt.Subreports("relCabecPadraoR.rpt").SetDataSource(getCabecalhoRelatorio())

                rpt.SetParameterValue("p_titulo", "Aviso de conclusão de ordem em curso")
                rpt.SetParameterValue("p_label", gstrModeloOrdem & " - " & gstrDescricaoOrdem)
                rpt.SetParameterValue("p_descricao", UCase(gstrDescricaoOrdem))
                rpt.SetParameterValue("assinatura1", getConfig("espelho.assinatura1", ""))
                rpt.SetParameterValue("assinatura2", getConfig("espelho.assinatura2", ""))
                rpt.SetParameterValue("assinatura3", getConfig("espelho.assinatura3", ""))
                rpt.SetParameterValue("assinatura4", getConfig("espelho.assinatura4", ""))
                rpt.SetParameterValue("pDataEnergizacao", strDtRelig)

                rsTemp.MoveFirst()

                rpt.SetParameterValue("conta", rsTemp("cod_conta").Value.ToString)

                Dim frmR As New frmRelatorio
                frmR.cryRpt = rpt
                frmR.Show(pFormOrigem)

            Else
                closeProgressBar()
                MsgBox("Nenhum resultado encontrado", MsgBoxStyle.Information, "Atenção")
            End If

            rsTemp.Close()
        End If
    End Sub

End Module
