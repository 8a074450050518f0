' Saves one asset's unitization record from the form into cad_material_unitizado and then adjusts
' the related rows. Salvar first asks BuscarValorUC and BuscarValorCA for computed values. It then
' builds a single INSERT or UPDATE from the form fields, quoting text with Literal and normalising
' numbers to a period decimal separator. After writing, a new record with no principal becomes its
' own principal. A sequence 1 row goes on to LancarCusto, while a later sequence lowers the
' principal's valor by the sum of the later rows. Each step reuses the pstrSQL variable, so every
' statement overwrites the previous one.
Imports ADODB
Imports System.Data.OleDb
Imports GemBox.Spreadsheet
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmUnitizacaoIndividual
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ends by asking whether to register another UAR for the same asset: Yes prepares the next
    ''' sequence, No clears the form.
    ''' </summary>
    Private Sub Salvar()
        Dim objRsTMP As New ADODB.Recordset
        Dim dblValorUC As Double, dblValorCA As Double
        Dim dblValorOriginal As Double

        ' BuscarValorUC returns 0 when the order has no cost entries or a non-positive total, so
        ' the next check falls back to the typed value.
        dblValorUC = BuscarValorUC()
        dblValorCA = BuscarValorCA()

        If dblValorUC = 0 Then dblValorUC = CDbl(txtValor.Text)

        ' An empty id means a new row; the INSERT ... SET form lets both statements share the
        ' column list below, and only the UPDATE gets a WHERE clause.
        If Len(Trim(txtId_material_unitizado.Text)) = 0 Then
            pstrSQL = "INSERT INTO cad_material_unitizado SET "
        Else
            pstrSQL = "UPDATE cad_material_unitizado SET "
        End If

        pstrSQL = pstrSQL & "sequencia = " & Literal(txtSequencia.Text) & ", "
        ' id_principal is written only when already known; on a first save it is filled after the
        ' insert.
        If txtIdPrincipal.Text <> "" Then pstrSQL = pstrSQL & "id_principal = " & Literal(txtIdPrincipal.Text) & ", "
        pstrSQL = pstrSQL & "id_ordem = " & Literal(txtId_ordem.Text) & ", "
        pstrSQL = pstrSQL & "cod_ordem = " & Literal(txtCod_ordem.Text) & ", "
        pstrSQL = pstrSQL & "sub_ordem = " & Literal(txtSub_ordem.Text) & ", "
        pstrSQL = pstrSQL & "conta = " & Literal(cbxConta.Text) & ", "
        pstrSQL = pstrSQL & "titulo = " & Literal(txtDescr_ordem.Text) & ", "
        pstrSQL = pstrSQL & "docto = " & Literal(txtDocto.Text) & ", "
        ' Requires an item to be selected in cbxForma_cadast, since the cast result is
        ' dereferenced directly.
        pstrSQL = pstrSQL & "forma_cadastro = """ & CType(cbxForma_cadast.SelectedItem, clsMeuItemData).pobjValor & """, "
        ' CDbl parses using the current culture, and the Double is turned back into text before
        ' Replace. Under a comma-decimal culture, "1.234,50" becomes 1234.5, then "1234,5", then
        ' "1234.5". Non-numeric or blank text throws.
        pstrSQL = pstrSQL & "qtdade = """ & Replace(CDbl(txtQtdade.Text), ",", ".") & """, "
        pstrSQL = pstrSQL & "valor = """ & Replace(CDbl(txtValor.Text), ",", ".") & """, "

        ' valor_original gets the same typed value as valor; the principal's valor is later
        ' recomputed from it.
        pstrSQL = pstrSQL & "valor_original = """ & Replace(CDbl(txtValor.Text), ",", ".") & """, "

        pstrSQL = pstrSQL & "data_imobilizacao = """ & TratarData(txtData_imob.Text) & """, "
        pstrSQL = pstrSQL & "unidade = " & Literal(txtUnidade.Text) & ", "
        ' Blank codes are stored as SQL NULL, not as empty strings.
        pstrSQL = pstrSQL & "tipo_uc = " & IIf(Len(Trim(txtCod_tipo_uc.Text)) = 0, "NULL", Literal(txtCod_tipo_uc.Text)) & ", "
        pstrSQL = pstrSQL & "tipo_bem = " & IIf(Len(Trim(txtCod_tipo_bem.Text)) = 0, "NULL", Literal(txtCod_tipo_bem.Text)) & ", "

        ' Blank a2 to a6 codes default to "00" and their descriptions to a single space.
        pstrSQL = pstrSQL & "a2 = " & IIf(Len(Trim(txtA2.Text)) = 0, """00""", Literal(txtA2.Text)) & ", "
        pstrSQL = pstrSQL & "descricao_a2 = " & IIf(Len(Trim(txtDescri_a2.Text)) = 0, """ """, Literal(txtDescri_a2.Text)) & ", "
        pstrSQL = pstrSQL & "a3 = " & IIf(Len(Trim(txtA3.Text)) = 0, """00""", Literal(txtA3.Text)) & ", "
        pstrSQL = pstrSQL & "descricao_a3 = " & IIf(Len(Trim(txtDescri_a3.Text)) = 0, """ """, Literal(txtDescri_a3.Text)) & ", "
        pstrSQL = pstrSQL & "a4 = " & IIf(Len(Trim(txtA4.Text)) = 0, """00""", Literal(txtA4.Text)) & ", "
        pstrSQL = pstrSQL & "descricao_a4 = " & IIf(Len(Trim(txtDescri_a4.Text)) = 0, """ """, Literal(txtDescri_a4.Text)) & ", "
        pstrSQL = pstrSQL & "a5 = " & IIf(Len(Trim(txtA5.Text)) = 0, """00""", Literal(txtA5.Text)) & ", "
        pstrSQL = pstrSQL & "descricao_a5 = " & IIf(Len(Trim(txtDescri_a5.Text)) = 0, """ """, Literal(txtDescri_a5.Text)) & ", "
        pstrSQL = pstrSQL & "a6 = " & IIf(Len(Trim(txtA6.Text)) = 0, """00""", Literal(txtA6.Text)) & ", "
        pstrSQL = pstrSQL & "descricao_a6 = " & IIf(Len(Trim(txtDescri_a6.Text)) = 0, """ """, Literal(txtDescri_a6.Text)) & ", "

        pstrSQL = pstrSQL & "id_uar = " & IIf(Len(Trim(txtId_uar.Text)) = 0, "NULL", Literal(txtId_uar.Text)) & ", "
        pstrSQL = pstrSQL & "localizacao = " & Literal(txtLocalizacao.Text) & ", "
        pstrSQL = pstrSQL & "conta_debito = " & Literal(cbxDebito.Text) & ", "
        pstrSQL = pstrSQL & "conta_credito = " & Literal(cbxCredito.Text) & ", "

        pstrSQL = pstrSQL & "fabricante = " & Literal(txtFabricante.Text) & ", "
        pstrSQL = pstrSQL & "nome_uc = " & Literal(txtNomeUC.Text) & ", "
        pstrSQL = pstrSQL & "nome_uar = " & Literal(txtNomeUAR.Text) & ", "
        pstrSQL = pstrSQL & "modelo = " & Literal(txtModelo.Text) & ", "
        pstrSQL = pstrSQL & "origem = " & Literal(cbxOrigem.Text) & ", "
        pstrSQL = pstrSQL & "ano_fabricacao = " & Literal(txtAno.Text) & ", "
        pstrSQL = pstrSQL & "num_serie = " & Literal(txtNum_serie.Text) & ", "
        pstrSQL = pstrSQL & "num_patrimonial = " & Literal(txtNum_patrimonial.Text) & ", "


        pstrSQL = pstrSQL & "descricao_completa = " & Literal(txtDescricao_completa.Text) & ", "

        pstrSQL = pstrSQL & "id_tipo_instalacao = " & IIf(Len(Trim(txtId_tipo_instalacao.Text)) = 0, "NULL", Literal(txtId_tipo_instalacao.Text)) & ", "

        ' Blank CM fields default to the unquoted number 9.
        pstrSQL = pstrSQL & "id_cm1 = " & IIf(Len(Trim(txtCM1.Text)) = 0, "9", Literal(txtCM1.Text)) & ", "
        pstrSQL = pstrSQL & "id_cm2 = " & IIf(Len(Trim(txtCM2.Text)) = 0, "9", Literal(txtCM2.Text)) & ", "
        pstrSQL = pstrSQL & "id_cm3 = " & IIf(Len(Trim(txtCM3.Text)) = 0, "9", Literal(txtCM3.Text)) & ", "

        ' Each of the seven participation values is parsed like qtdade, so every one of these
        ' boxes must hold a number.
        pstrSQL = pstrSQL & "vlr_part_doa_1 = """ & Replace(CDbl(txtUniao_est_mun.Text), ",", ".") & """, "
        pstrSQL = pstrSQL & "vlr_part_doa_2 = """ & Replace(CDbl(txtPart_fin_cons.Text), ",", ".") & """, "
        pstrSQL = pstrSQL & "vlr_part_doa_3 = """ & Replace(CDbl(txtDoacoes_subvencoes.Text), ",", ".") & """, "
        pstrSQL = pstrSQL & "vlr_part_doa_4 = """ & Replace(CDbl(txtPee.Text), ",", ".") & """, "
        pstrSQL = pstrSQL & "vlr_part_doa_5 = """ & Replace(CDbl(txtPesq_desenv.Text), ",", ".") & """, "
        pstrSQL = pstrSQL & "vlr_part_doa_6 = """ & Replace(CDbl(txtUniversalizacao.Text), ",", ".") & """, "
        pstrSQL = pstrSQL & "vlr_part_doa_7 = """ & Replace(CDbl(txtOutros.Text), ",", ".") & """, "

        pstrSQL = pstrSQL & "valor_uc = """ & Replace(dblValorUC, ",", ".") & """, "
        pstrSQL = pstrSQL & "valor_ca = """ & Replace(dblValorCA, ",", ".") & """, "
        pstrSQL = pstrSQL & "lancto_individual = '1', "

        ' The timestamp is formatted in the yyyy-MM-dd HH:mm:ss layout the database text expects,
        ' regardless of culture.
        pstrSQL = pstrSQL & "data_hora_usuario = """ & Format(Now, "yyyy-MM-dd HH:mm:ss") & """, "
        pstrSQL = pstrSQL & "id_usuario = """ & usuario.id & """  "

        If Len(Trim(txtId_material_unitizado.Text)) > 0 Then
            pstrSQL = pstrSQL & " WHERE id_material_unitizado = " & Literal(txtId_material_unitizado.Text) & " "
        End If

        Executar(pstrSQL, True, 0, "")

        ' First save of a new asset: the id generated by the insert is read back, and that
        ' row is made its own principal.
        If txtIdPrincipal.Text = "" Then
            ' txtIdPrincipal keeps this id, and the "another UAR" path does not clear it, so later
            ' rows link to the same principal.
            txtIdPrincipal.Text = getLastInsertID("cad_material_unitizado")

            pstrSQL = "UPDATE cad_material_unitizado SET id_principal = " & Literal(txtIdPrincipal.Text) & " WHERE id_material_unitizado = " & Literal(txtIdPrincipal.Text)
            Executar(pstrSQL, True, 0, "")
        End If

        ' Sequence 1 is the principal row; later sequences instead rebalance the principal's
        ' value.
        If CInt(txtSequencia.Text) = 1 Then
            'Controle de estoque
            LancarCusto()
        Else
            ' Sums every later row under this principal, including the one just saved.
            pstrSQL = "SELECT SUM(valor) AS total FROM cad_material_unitizado "
            pstrSQL = pstrSQL & "WHERE id_principal = " & Literal(txtIdPrincipal.Text) & " "
            pstrSQL = pstrSQL & "  AND sequencia > 1 "

            If Consultar(pstrSQL, objRsTMP, True, False) Then
                If objRsTMP.RecordCount > 0 Then
                    dblValorOriginal = objRsTMP.Fields("total").Value

                    pstrSQL = "UPDATE cad_material_unitizado SET "
                    ' Example: principal original 1000 with later rows of 300 and 200 leaves the
                    ' principal's valor at 500.
                    pstrSQL = pstrSQL & "valor = valor_original - " & Replace(dblValorOriginal, ",", ".")
                    pstrSQL = pstrSQL & " WHERE id_material_unitizado = " & Literal(txtIdPrincipal.Text)

                    Executar(pstrSQL, True, 0, "")
                End If
            End If
            ' The recordset is closed whether or not the query succeeded or returned rows.
            If objRsTMP.State = ObjectStateEnum.adStateOpen Then objRsTMP.Close()
        End If

        'Cadastrar UARs 
        If MsgBox("Deseja cadastrar uma outra UAR para esse bem?", vbQuestion + vbYesNo, gstrTituloMensagem) = vbYes Then
            ' Clearing the id makes the next Salvar insert a new row, while the other fields stay
            ' as a template.
            txtId_material_unitizado.Clear()

            ' Removes the previous " - n" suffix before adding the new one. Example: "Poste - 2"
            ' becomes "Poste", the sequence becomes 3, and the description ends as "Poste - 3".
            If CInt(txtSequencia.Text) > 1 AndAlso txtDescricao_completa.Text.EndsWith(" - " & txtSequencia.Text) Then
                txtDescricao_completa.Text = txtDescricao_completa.Text.Substring(0, txtDescricao_completa.Text.Length - Len(" - " & txtSequencia.Text))
            End If
            txtSequencia.Text = CInt(txtSequencia.Text) + 1
            txtDescricao_completa.Text = txtDescricao_completa.Text & " - " & txtSequencia.Text

            ' Answering No clears only the UAR-specific fields, and quantity and value reset to
            ' the comma-formatted "0,00".
            If MsgBox("Deseja manter os dados da UAR?", vbQuestion + vbYesNo, gstrTituloMensagem) = vbNo Then
                txtId_uar.Clear()
                txtDescri_uar.Clear()
                txtNomeUAR.Clear()
                txtLocalizacao.Clear()
                txtFabricante.Clear()
                txtModelo.Clear()
                txtAno.Clear()
                txtNum_serie.Clear()
                txtQtdade.Text = "0,00"
                txtValor.Text = "0,00"
                txtData_imob.Clear()
                txtUnidade.Clear()
                txtDescricao_completa.Clear()
            End If

        Else
            LimparCamposLocal()
        End If
    End Sub

    ''' <summary>
    ''' Gives this asset its share of the order's net material cost, in proportion to its typed
    ''' value against the order's signed cost total. Example: D totals of 10000 and C totals of 2000
    ''' give 8000, and a value of 2000 gives 0.25. Material applied of 6000 minus 1000 returned
    ''' gives 5000, so the result is 1250.
    ''' </summary>
    Private Function BuscarValorUC() As Double
        Dim rs As New ADODB.Recordset, strSQL As String
        Dim dblTotaisDB As Double
        Dim strTipoSaldo As String, dblTotais As Double
        Dim dblMateriaisAplicado As Double, dblMaterialDevolvido As Double, dblCustoMaterial As Double
        Dim dblPercentual As Double

        'Pegar o valor total
        strSQL = "SELECT SUM(valor) AS totais, t.tipo " & _
                 "FROM lan_custo AS c, cad_tipo_custo AS t " & _
                 "WHERE c.cod_tipo_custo = t.cod_tipo_custo  " & _
                 " AND t.modelo_ordem = """ & gstrModeloOrdem & """  " & _
                 " AND c.modelo_ordem = """ & gstrModeloOrdem & """  " & _
                " AND c.cod_ordem = " & Literal(txtCod_ordem.Text) & "  " & _
                " AND c.sub_ordem = " & Literal(txtSub_ordem.Text) & "  " & _
                " AND c.cod_tipo_custo <> 12 " & _
                "GROUP BY t.tipo "
        ' Não contabilizar a mão de obra

        If Consultar(strSQL, rs, True, False) Then
            If rs.RecordCount > 0 Then
                While Not rs.EOF
                    ' A NULL tipo becomes "", which the branch below treats as a subtraction.
                    strTipoSaldo = IIf(String.IsNullOrEmpty(rs.Fields("tipo").Value.ToString()) = True, "", rs.Fields("tipo").Value.ToString())

                    dblTotais = IIf(String.IsNullOrEmpty(rs.Fields("totais").Value.ToString()) = True, 0, rs.Fields("totais").Value.ToString())

                    ' Type "D" adds to the total; every other type subtracts from it.
                    If strTipoSaldo = "D" Then
                        dblTotaisDB = dblTotaisDB + dblTotais
                    Else
                        dblTotaisDB = dblTotaisDB - dblTotais
                    End If

                    rs.MoveNext()
                End While

            Else
                ' No cost rows at all means no apportioning, so 0 is returned early.
                rs.Close()
                Return 0
            End If
        Else
            Return 0
        End If
        If rs.State = ObjectStateEnum.adStateOpen Then rs.Close()


        'Calcular o percentual do bem do total
        If dblTotaisDB > 0 Then
            ' When the total is zero or negative, dblPercentual stays 0 and the function returns
            ' 0.
            dblPercentual = CDbl(txtValor.Text) / dblTotaisDB
        Else
            dblTotaisDB = 0
        End If

        'Buscar o valor de custo (material aplicado MENOS material devolvido) dessa ordem
        strSQL = "SELECT SUM(" & _
                "IF(cod_tipo_custo = 1, valor,0)" & _
               ") AS material_aplicado, " & _
               "       SUM(" & _
               "IF(cod_tipo_custo = 2, valor,0)) AS material_devolvido " & _
               "FROM lan_custo AS c " & _
               "WHERE c.modelo_ordem = """ & gstrModeloOrdem & """ " & _
               "  AND c.cod_ordem = " & Literal(txtCod_ordem.Text) & " " & _
               "  AND c.sub_ordem = " & Literal(txtSub_ordem.Text) & " " & _
               "  AND (c.cod_tipo_custo = 1 OR c.cod_tipo_custo = 2) "

        ' rs is reused here after being closed above.
        If Consultar(strSQL, rs, True, False) Then
            If rs.RecordCount > 0 Then
                ' SUM yields NULL when no type 1 or 2 rows match, which is read as 0.
                dblMateriaisAplicado = IIf(String.IsNullOrEmpty(rs.Fields("material_aplicado").Value.ToString()) = True, 0, rs.Fields("material_aplicado").Value.ToString())

                dblMaterialDevolvido = IIf(String.IsNullOrEmpty(rs.Fields("material_devolvido").Value.ToString()) = True, 0, rs.Fields("material_devolvido").Value.ToString())

                dblCustoMaterial = dblMateriaisAplicado - dblMaterialDevolvido
            End If

            If rs.State = ObjectStateEnum.adStateOpen Then rs.Close()
        End If

        ' If the second query fails, dblCustoMaterial stays 0 and so does the result.
        BuscarValorUC = dblPercentual * dblCustoMaterial
    End Function


    ''' <summary>
    ''' Wraps the text in double quotes, doubles any backslash, and doubles any embedded double
    ''' quote. Example: ab"c\ becomes "ab""c\\".
    ''' </summary>
    Private Function Literal(ByVal valor As String) As String
        Return """" & Replace(Replace(valor, "\", "\\"), """", """""") & """"
    End Function

    ''' <summary>
    ''' Used when the user declines another UAR: it calls LimparCamposDoForm with the form and
    ''' txtCod_ordem, then IniciarValores.
    ''' </summary>
    Private Sub LimparCamposLocal()
        LimparCamposDoForm(Me, txtCod_ordem)
        IniciarValores()
    End Sub

End Class
