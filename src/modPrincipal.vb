''' <summary>
''' Variáveis globais do sistema e rotinas comuns aos formulários (banco, validação de campos,
''' formatação de textos).
''' </summary>
Module modPrincipal

#Region "Variáveis globais"

    ''' <summary>Usuário logado (nss.usuarios); senha em texto puro, para o Trocar Empresa.</summary>
    Public Structure DadosUsuario
        Public id As Integer
        Public login As String
        Public senha As String
        Public nome As String
        Public perfil_menus As Integer
    End Structure

    Public usuario As DadosUsuario

    Public intIdSistema As Integer
    Public intIdEmpresa As Integer
    ''' <summary>Os bancos das empresas são &lt;prefixo&gt;_&lt;empresa&gt;.</summary>
    Public strPrefixoTabelas As String = "vida"
    Public nomeSistema As String = "Vida.NET"
    Public launchedByLauncher As Boolean = False
    Public gstrTituloMensagem As String = "Vida.NET"
    ''' <summary>Modelo de ordem em uso: ODI, ODD, ODA, ODC…</summary>
    Public gstrModeloOrdem As String = ""
    Public gstrDescricaoOrdem As String = ""
    Public strBancoDados As String = ""
    Public strBancoEmpresa As String = ""
    Public strNomeEmpresa As String = ""
    Public strRazaoSocial As String = ""
    ''' <summary>Máscara da conta contábil completa (grau 7 do plano de contas, como conta_impressao: 1232.1.01.01.001).</summary>
    Public mascara_conta_completa As String = "####.#.##.##.###"

    ' Conexão ao MySQL, lida das configurações do programa (app.config).
    Public mySqlHostName As String = My.Settings.MySqlHostName
    Public mySqlPort As Integer = My.Settings.MySqlPort
    Public mySqlDataBase As String = My.Settings.MySqlDataBase
    Public mySqlUserName As String = My.Settings.MySqlUserName
    Public mySqlPassWord As String = My.Settings.MySqlPassWord

    ' Mensagens de ValidarCampo*/ValidarChaveEstrangeira até MostrarCamposNaoPreenchidos.
    Private mMensagensCampos As New List(Of String)
    Private mPrimeiroCampo As Control
    Private mBarraProgresso As ProgressBar

#End Region

#Region "Banco de dados"

    Public Function GetMySqlDriver() As String
        Return "Driver={MySQL ODBC 3.51 Driver}"
    End Function

    ''' <summary>Id do sistema em nss.sistemas pelo prefixo das tabelas (ex.: "vida_"); 0 se não houver.</summary>
    Public Function GetIdSistema(ByVal pPrefixo As String) As Integer
        Dim rs As New ADODB.Recordset
        If ConsultarParametros("SELECT id FROM nss.sistemas WHERE prefixo_tabelas = ?", rs, pPrefixo) AndAlso rs.RecordCount > 0 Then
            Return CInt(rs.Fields("id").Value)
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Valor da chave na tabela config do banco da empresa; maiúsculas e minúsculas não
    ''' distinguem a chave. Sem a chave, devolve pPadrao.
    ''' </summary>
    Public Function getConfig(ByVal pChave As String, ByVal pPadrao As String) As String
        Dim rs As New ADODB.Recordset
        If ConsultarParametros("SELECT valor FROM config WHERE chave = ?", rs, pChave) AndAlso rs.RecordCount > 0 Then
            If Not IsDBNull(rs.Fields("valor").Value) Then Return rs.Fields("valor").Value.ToString
        End If
        Return pPadrao
    End Function

    ''' <summary>Grava a chave na tabela config (altera a que já existe, em qualquer caixa).</summary>
    Public Sub setConfig(ByVal pChave As String, ByVal pTipo As String, ByVal pValor As String)
        Try
            ExecutarParametros("INSERT INTO config (chave, tipo, valor) VALUES (?, ?, ?) ON DUPLICATE KEY UPDATE tipo = VALUES(tipo), valor = VALUES(valor)", _
                               pChave, pTipo, pValor)
        Catch oExcecao As Exception
            MsgBox("Erro ao gravar a configuração " & pChave & ", mensagem do banco de dados: " & oExcecao.Message, MsgBoxStyle.Critical, gstrTituloMensagem)
            GravaErro("Erro na função setConfig(" & strBancoDados & "): " & oExcecao.Message, "config: " & pChave)
        End Try
    End Sub

    ''' <summary>Id gerado pelo último INSERT desta conexão (pTabela: a tabela em que o chamador inseriu).</summary>
    Public Function getLastInsertID(ByVal pTabela As String) As Integer
        Dim rs As New ADODB.Recordset
        If Consultar("SELECT LAST_INSERT_ID() AS id", rs, True, False) AndAlso rs.RecordCount > 0 Then
            Return CInt(rs.Fields("id").Value)
        End If
        Return 0
    End Function

    ''' <summary>Registra o erro em log_erro do banco atual; nunca gera outro erro.</summary>
    Public Sub GravaErro(ByVal pMensagem As String, ByVal pSQL As String)
        Try
            ExecutarParametros("INSERT INTO log_erro (data_hora, mensagem, sql_erro, id_usuario) VALUES (NOW(), ?, ?, ?)", _
                               pMensagem, pSQL, usuario.id)
        Catch
        End Try
    End Sub

    ''' <summary>Data do servidor, em dd/MM/yyyy.</summary>
    Public Function BuscarDataBD() As String
        Dim rs As New ADODB.Recordset
        If Consultar("SELECT CURDATE() AS hoje", rs, True, False) AndAlso rs.RecordCount > 0 Then
            Return Format(rs.Fields("hoje").Value, "dd/MM/yyyy")
        End If
        Return Format(Now, "dd/MM/yyyy")
    End Function

    ''' <summary>Primeiro valor de pCampo em pTabela com o critério (SQL do chamador); senão pPadrao.</summary>
    Public Function GetValorCampoTabela(ByVal pCampo As String, ByVal pTabela As String, ByVal pCriterio As String, ByVal pPadrao As String) As String
        Dim rs As New ADODB.Recordset
        If Consultar("SELECT " & pCampo & " FROM " & pTabela & " WHERE " & pCriterio, rs, True, False) AndAlso rs.RecordCount > 0 Then
            If Not IsDBNull(rs.Fields(0).Value) Then Return rs.Fields(0).Value.ToString
        End If
        Return pPadrao
    End Function

    ''' <summary>
    ''' Guarda pMensagem quando nenhuma linha de pTabela atende pCriterio (SQL do chamador). Campo
    ''' vazio (sem os caracteres de pRetirar) não é conferido: fica para ValidarCampoObrigatorio.
    ''' </summary>
    Public Sub ValidarChaveEstrangeira(ByVal pCampo As Control, ByVal pMensagem As String, ByVal pTabela As String, ByVal pCriterio As String, ByVal pRetirar As String)
        Dim rs As New ADODB.Recordset
        If Trim(RetirarCaracter(pCampo.Text, pRetirar)) = "" Then Exit Sub
        If Consultar("SELECT 1 FROM " & pTabela & " WHERE " & pCriterio & " LIMIT 1", rs, True, False) AndAlso rs.RecordCount > 0 Then Exit Sub
        AdicionarMensagemCampo(pCampo, pMensagem)
    End Sub

    ''' <summary>
    ''' Atualização do banco da empresa na abertura: o esquema (db/) já vem completo, então não há
    ''' alteração a aplicar.
    ''' </summary>
    Public Sub atualizaBancoDeDados()
    End Sub

    ''' <summary>
    ''' Menus que dependem do modelo de ordem: só o Encerramento Mensal do modelo em uso aparece.
    ''' Um item desabilitado pela permissão do usuário continua oculto.
    ''' </summary>
    Public Sub ControlarItensMenu()
        With My.Forms.frmPrincipal
            .mnuEncerramentoMensalODI.Visible = .mnuEncerramentoMensalODI.Enabled And gstrModeloOrdem = "ODI"
            .mnuEncerramentoMensalODD.Visible = .mnuEncerramentoMensalODD.Enabled And gstrModeloOrdem = "ODD"
            .mnuEncerramentoMensalODA.Visible = .mnuEncerramentoMensalODA.Enabled And gstrModeloOrdem = "ODA"
        End With
    End Sub

    ''' <summary>Dados do cabeçalho dos relatórios (subrelatório relCabecPadrao*): a empresa atual.</summary>
    Public Function getCabecalhoRelatorio() As ADODB.Recordset
        Dim rs As New ADODB.Recordset
        Consultar("SELECT id_empresa, negocio, nome, nome_reduzido, logotipo FROM empresa", rs, True, False)
        Return rs
    End Function

    ''' <summary>Descrição do centro modular de nível 1 a 3 (vida.cad_cm1..3); "" se não houver.</summary>
    Public Function BuscaDadosCentroModular(ByVal pNivel As Integer, ByVal pId As Integer) As String
        Dim rs As New ADODB.Recordset
        If ConsultarParametros("SELECT descricao FROM vida.cad_cm" & pNivel & " WHERE id = ?", rs, pId) AndAlso rs.RecordCount > 0 Then
            Return rs.Fields("descricao").Value.ToString
        End If
        Return ""
    End Function

#End Region

#Region "Formulários"

    ''' <summary>Guarda pMensagem quando o texto do campo, sem os caracteres de pRetirar, fica vazio.</summary>
    Public Sub ValidarCampoObrigatorio(ByVal pCampo As Control, ByVal pMensagem As String, Optional ByVal pRetirar As String = "")
        If Trim(RetirarCaracter(pCampo.Text, pRetirar)) = "" Then AdicionarMensagemCampo(pCampo, pMensagem)
    End Sub

    ''' <summary>
    ''' Guarda pMensagem quando os dígitos verificadores do CPF (pTipo "F") ou CNPJ ("J") não
    ''' conferem. Campo vazio não é conferido: fica para ValidarCampoObrigatorio.
    ''' </summary>
    Public Sub ValidarCampoCPF_CNPJ(ByVal pCampo As Control, ByVal pMensagem As String, ByVal pTipo As String)
        Dim lstrNumero As String = ""
        Dim lblnValido As Boolean
        For Each c As Char In pCampo.Text
            If Char.IsDigit(c) Then lstrNumero &= c
        Next
        If lstrNumero = "" Then Exit Sub

        If UCase(pTipo) = "F" Then
            lblnValido = DocumentoValido(lstrNumero, New Integer() {10, 9, 8, 7, 6, 5, 4, 3, 2}, New Integer() {11, 10, 9, 8, 7, 6, 5, 4, 3, 2})
        Else
            lblnValido = DocumentoValido(lstrNumero, New Integer() {5, 4, 3, 2, 9, 8, 7, 6, 5, 4, 3, 2}, New Integer() {6, 5, 4, 3, 2, 9, 8, 7, 6, 5, 4, 3, 2})
        End If
        If Not lblnValido Then AdicionarMensagemCampo(pCampo, pMensagem)
    End Sub

    ''' <summary>
    ''' True quando nada foi guardado pelas validações; senão mostra as mensagens, limpa a lista,
    ''' põe o foco no primeiro campo e devolve False.
    ''' </summary>
    Public Function MostrarCamposNaoPreenchidos() As Boolean
        If mMensagensCampos.Count = 0 Then Return True

        MsgBox("Verifique os campos abaixo:" & vbCrLf & vbCrLf & "- " & String.Join(vbCrLf & "- ", mMensagensCampos), _
               MsgBoxStyle.Exclamation, gstrTituloMensagem)
        mMensagensCampos.Clear()
        If mPrimeiroCampo IsNot Nothing Then mPrimeiroCampo.Focus()
        mPrimeiroCampo = Nothing
        Return False
    End Function

    ''' <summary>Limpa as caixas de texto (inclusive as só de leitura) e combos do form e põe o foco em pFoco.</summary>
    Public Sub LimparCamposDoForm(ByVal pForm As Control, ByVal pFoco As Control)
        LimparControles(pForm)
        pFoco.Focus()
    End Sub

    ''' <summary>Mostra (não modal) a janela Aguarde padrão; pMensagem vazia mantém o texto dela.</summary>
    Public Sub AbrirFormAguarde(ByVal pMensagem As String, ByVal pOwner As Form)
        With My.Forms.frmAguarde
            If pMensagem <> "" Then .lblMensagem.Text = pMensagem
            .Show(pOwner)
        End With
    End Sub

    ''' <summary>Enche a barra enquanto o relatório é montado; closeProgressBar a zera.</summary>
    Public Sub setProgressBar(ByVal pBarra As ProgressBar)
        mBarraProgresso = pBarra
        pBarra.Value = pBarra.Maximum
        pBarra.Refresh()
    End Sub

    Public Sub closeProgressBar()
        If mBarraProgresso Is Nothing Then Exit Sub
        mBarraProgresso.Value = mBarraProgresso.Minimum
        mBarraProgresso = Nothing
    End Sub

    Public Sub centerFormByOwner(ByVal pForm As Form, ByVal pOwner As Form)
        pForm.StartPosition = FormStartPosition.Manual
        pForm.Location = New Point(pOwner.Left + (pOwner.Width - pForm.Width) \ 2, pOwner.Top + (pOwner.Height - pForm.Height) \ 2)
    End Sub

    ''' <summary>Linhas pares (2ª, 4ª…) em WhiteSmoke, como as listas de ordens.</summary>
    Public Sub ListViewZebrada(ByVal pLista As ListView)
        For Each item As ListViewItem In pLista.Items
            item.BackColor = If(item.Index Mod 2 = 1, Color.WhiteSmoke, pLista.BackColor)
        Next
    End Sub

    ''' <summary>KeyPress: aceita dígitos, uma vírgula e, com pNegativo, o sinal; descarta o resto.</summary>
    Public Sub somenteDouble(ByRef pTecla As Char, ByVal pCampo As Control, ByVal pNegativo As Boolean)
        Dim lstrTexto As String = TextoForaDaSelecao(pCampo)
        If Char.IsControl(pTecla) Or Char.IsDigit(pTecla) Then Exit Sub
        If pTecla = ","c And Not lstrTexto.Contains(",") Then Exit Sub
        If pTecla = "-"c And pNegativo And Not lstrTexto.Contains("-") Then Exit Sub
        pTecla = ChrW(0)
    End Sub

    ''' <summary>KeyPress: aceita dígitos e, com pNegativo, o sinal; descarta o resto.</summary>
    Public Sub somenteInteger(ByRef pTecla As Char, ByVal pCampo As Control, ByVal pNegativo As Boolean)
        If Char.IsControl(pTecla) Or Char.IsDigit(pTecla) Then Exit Sub
        If pTecla = "-"c And pNegativo And Not TextoForaDaSelecao(pCampo).Contains("-") Then Exit Sub
        pTecla = ChrW(0)
    End Sub

    ''' <summary>Data do campo em MM/yyyy (pTipo 1) ou dd/MM/yyyy (2); "" se não for data válida.</summary>
    Public Function FormatarData(ByVal pCampo As Control, ByVal pTipo As Integer) As String
        Dim lstrData As String = If(pTipo = 1, "01/" & pCampo.Text, pCampo.Text)
        If Not IsDate(lstrData) Then Return ""
        Return Format(CDate(lstrData), If(pTipo = 1, "MM/yyyy", "dd/MM/yyyy"))
    End Function

    ''' <summary>Número com duas casas ("1.234,50"); texto que não é número vira "0,00".</summary>
    Public Function FormatarDecimal(ByVal pValor As String) As String
        Return Format(If(IsNumeric(pValor), CDbl(pValor), 0), "Standard")
    End Function

#End Region

#Region "Textos"

    ''' <summary>
    ''' Encaixa o valor na máscara ("#" = um caractere do valor, o resto é separador). Com
    ''' pCompletarZeros completa com zeros à esquerda (3, "##" → "03"); sem ele preenche só até
    ''' onde o valor vai, como na conta contábil ("11101", "#.#.#.##" → "1.1.1.01").
    ''' </summary>
    Public Function Formatar(ByVal pValor As String, ByVal pMascara As String, Optional ByVal pCompletarZeros As Boolean = True) As String
        ' Separadores da máscara que já vierem no valor são retirados antes.
        Dim lstrValor As String = RetirarCaracter(Trim(pValor), Replace(pMascara, "#", ""))
        Dim lsbResultado As New System.Text.StringBuilder
        Dim i As Integer = 0

        If lstrValor = "" Then Return ""
        If pCompletarZeros Then lstrValor = lstrValor.PadLeft(Len(pMascara) - Len(Replace(pMascara, "#", "")), "0"c)

        For Each c As Char In pMascara
            If i >= lstrValor.Length Then Exit For
            If c = "#"c Then
                lsbResultado.Append(lstrValor(i))
                i += 1
            Else
                lsbResultado.Append(c)
            End If
        Next
        ' O que passar do tamanho da máscara vai no fim, sem cortar.
        Return lsbResultado.ToString & lstrValor.Substring(i)
    End Function

    ''' <summary>dd/MM/yyyy → yyyy-MM-dd (data do MySQL); "" se não for data válida.</summary>
    Public Function TratarData(ByVal pData As String) As String
        If Not IsDate(pData) Then Return ""
        Return Format(CDate(pData), "yyyy-MM-dd")
    End Function

    Public Function UltimoDiaMes(ByVal pMes As Integer, ByVal pAno As Integer) As Integer
        Return Date.DaysInMonth(pAno, pMes)
    End Function

    ''' <summary>Número com ponto decimal, para o SQL.</summary>
    Public Function SetDoubleMySql(ByVal pValor As Double) As String
        Return pValor.ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Retira do texto cada um dos caracteres de pCaracteres.</summary>
    Public Function RetirarCaracter(ByVal pTexto As String, ByVal pCaracteres As String) As String
        Dim lstrTexto As String = If(pTexto, "")
        For Each c As Char In If(pCaracteres, "")
            lstrTexto = lstrTexto.Replace(c, "")
        Next
        Return lstrTexto
    End Function

    Public Function Esquerda(ByVal pTexto As String, ByVal pTamanho As Integer) As String
        Return Strings.Left(pTexto, pTamanho)
    End Function

    Public Function Direita(ByVal pTexto As String, ByVal pTamanho As Integer) As String
        Return Strings.Right(pTexto, pTamanho)
    End Function

    ''' <summary>Pasta do programa, sem "\" no fim.</summary>
    Public Function Path() As String
        Return Application.StartupPath
    End Function

    ''' <summary>Cada caractere com o código XOR 7; aplicar duas vezes devolve o texto.</summary>
    Public Function Crypt(ByVal pTexto As String) As String
        Dim lsbTexto As New System.Text.StringBuilder
        For Each c As Char In pTexto
            lsbTexto.Append(ChrW(AscW(c) Xor 7))
        Next
        Return lsbTexto.ToString
    End Function

#End Region

#Region "Auxiliares"

    Private Sub AdicionarMensagemCampo(ByVal pCampo As Control, ByVal pMensagem As String)
        If mMensagensCampos.Count = 0 Then mPrimeiroCampo = pCampo
        mMensagensCampos.Add(pMensagem)
    End Sub

    Private Sub LimparControles(ByVal pContainer As Control)
        For Each lctrControle As Control In pContainer.Controls
            If TypeOf lctrControle Is TextBoxBase Then
                lctrControle.Text = ""
            ElseIf TypeOf lctrControle Is ComboBox Then
                CType(lctrControle, ComboBox).SelectedIndex = -1
            End If
            If lctrControle.HasChildren Then LimparControles(lctrControle)
        Next
    End Sub

    ''' <summary>Texto do campo sem a parte selecionada, que a tecla digitada vai substituir.</summary>
    Private Function TextoForaDaSelecao(ByVal pCampo As Control) As String
        If TypeOf pCampo Is TextBox Then
            With CType(pCampo, TextBox)
                Return .Text.Remove(.SelectionStart, .SelectionLength)
            End With
        End If
        Return pCampo.Text
    End Function

    ''' <summary>Confere os dois dígitos verificadores (módulo 11) com os pesos de cada um.</summary>
    Private Function DocumentoValido(ByVal pNumero As String, ByVal pPesos1() As Integer, ByVal pPesos2() As Integer) As Boolean
        If pNumero.Length <> pPesos2.Length + 1 Then Return False
        If pNumero = New String(pNumero(0), pNumero.Length) Then Return False
        Return DigitoConfere(pNumero, pPesos1) And DigitoConfere(pNumero, pPesos2)
    End Function

    Private Function DigitoConfere(ByVal pNumero As String, ByVal pPesos() As Integer) As Boolean
        Dim lintSoma As Integer = 0
        For i As Integer = 0 To pPesos.Length - 1
            lintSoma += Val(pNumero(i)) * pPesos(i)
        Next
        Dim lintResto As Integer = lintSoma Mod 11
        Return Val(pNumero(pPesos.Length)) = If(lintResto < 2, 0, 11 - lintResto)
    End Function

#End Region

End Module
