''' <summary>
''' Holds, for each searchable entity, three parallel public string arrays that describe its lookup
''' columns. The p6 table pairs a display caption with a one-letter code (D, C or E). The p7 list
''' gives column expressions and the p8 list gives plain column names. Entries match by position, so
''' wherever the lengths agree, the nth p6 row, nth p7 entry and nth p8 entry refer to one column.
''' All values are set at module load and are shared as public mutable arrays, so changing an
''' element changes it for every later reader.
''' </summary>
Module modPesquisa

#Region "pCustos"
    ''' <summary>
    ''' Each row is {caption, code}: second index 0 is the caption and 1 is the code. For example,
    ''' p6Custos(6, 0) is "Valor" and p6Custos(6, 1) is "D", which matches p7Custos(6) and
    ''' p8Custos(6).
    ''' </summary>
    Public p6Custos(,) As String = {{"Id", "D"},
                                     {"Ordem", "C"},
                                     {"Sub Ordem", "E"},
                                     {"Tipo Custo", "E"},
                                     {"Data", "C"},
                                     {"Documento", "C"},
                                     {"Valor", "D"}}
    ''' <summary>
    ''' Entries are qualified by table aliases a and b, so any SQL they are placed into must define
    ''' both aliases. The description comes from b and every other column from a. The last entry
    ''' rounds in SQL to two decimals, so a stored 12.3456 is returned as 12.35.
    ''' </summary>
    Public p7Custos() As String = {"a.id_lan_custo",
                                   "a.cod_ordem",
                                   "a.sub_ordem",
                                   "b.descricao",
                                   "a.data",
                                   "a.num_doc",
                                   "ROUND(a.valor,2)"}
    ''' <summary>
    ''' Same seven positions as p7Custos, except that the last entry names a.valor without ROUND, so
    ''' it refers to the stored value rather than the rounded one.
    ''' </summary>
    Public p8Custos() As String = {"a.id_lan_custo",
                                   "a.cod_ordem",
                                   "a.sub_ordem",
                                   "b.descricao",
                                   "a.data",
                                   "a.num_doc",
                                   "a.valor"}
#End Region
#Region "pContrato"
    ''' <summary>
    ''' Two-column lookup whose p7 and p8 lists are identical, so either list yields the same
    ''' columns in the same order.
    ''' </summary>
    Public p6Contrato(,) As String = {{"Id", "D"},
                                      {"Descrição", "E"}}
    Public p7Contrato() As String = {"id_contrato",
                                     "descricao"}
    Public p8Contrato() As String = {"id_contrato",
                                     "descricao"}
#End Region

#Region "pHP"
    Public p6HP(,) As String = {{"Id", "D"},
                                {"Descrição", "E"}}
    Public p7HP() As String = {"id_hp",
                               "descricao"}
    Public p8HP() As String = {"id_hp",
                               "descricao"}
#End Region
#Region "PerfilUsuario"
    ''' <summary>
    ''' The caption "Código" sits over the column id_permissao, so captions and column names need
    ''' not share wording; only position links them.
    ''' </summary>
    Public p6PerfilU(,) As String = {{"Código", "D"},
                                     {"Descrição", "E"}}
    Public p7PerfilU() As String = {"id_permissao",
                                    "descricao"}
    Public p8PerfilU() As String = {"id_permissao",
                                    "descricao"}
#End Region
#Region "pPrograma"
    Public p6Programa(,) As String = {{"Id", "D"},
                                      {"Descrição", "E"}}
    Public p7Programa() As String = {"id_programa",
                                     "descricao"}
    Public p8Programa() As String = {"id_programa",
                                     "descricao"}
#End Region
#Region "pEngenheiro"
    ''' <summary>
    ''' The key row is coded "C", not "D" like the Id rows above, and the caption "Nome" pairs with
    ''' the column descricao.
    ''' </summary>
    Public p6Engenheiro(,) As String = {{"Código", "C"},
                                        {"Nome", "E"}}
    Public p7Engenheiro() As String = {"cod_engenheiro",
                                       "descricao"}
    Public p8Engenheiro() As String = {"cod_engenheiro",
                                       "descricao"}
#End Region
#Region "pContratoConcessao"
    ''' <summary>
    ''' The Id row here is coded "E", unlike the "D" used on most Id rows earlier in the module.
    ''' </summary>
    Public p6ContratoConcessao(,) As String = {{"Id", "E"},
                                               {"Código", "C"},
                                               {"Descrição", "E"}}
    Public p7ContratoConcessao() As String = {"id",
                                              "codigo",
                                              "descricao"}
    Public p8ContratoConcessao() As String = {"id",
                                              "codigo",
                                              "descricao"}
#End Region
#Region "pTipoInstalacao"
    Public p6TipoInstalacao(,) As String = {{"Id", "E"},
                                           {"Descrição", "E"}}
    Public p7TipoInstalacao() As String = {"id",
                                           "descricao"}
    Public p8TipoInstalacao() As String = {"id",
                                           "descricao"}
#End Region

#Region "pCM1"
    ''' <summary>
    ''' Three aligned columns; the third caption is written in lower case as "descricao", exactly as
    ''' it appears here.
    ''' </summary>
    Public p6CM1(,) As String = {{"Id", "E"},
                                 {"Sigla", "E"},
                                 {"descricao", "E"}}
    Public p7CM1() As String = {"id",
                                "sigla",
                                "descricao"}
    Public p8CM1() As String = {"id",
                                "sigla",
                                "descricao"}
#End Region
#Region "pCM2"
    ''' <summary>
    ''' The caption "Centro Modular" pairs with the column cm at position 1.
    ''' </summary>
    Public p6CM2(,) As String = {{"Id", "E"},
                                 {"Centro Modular", "E"},
                                 {"Descricao", "E"}}
    Public p7CM2() As String = {"id",
                                "cm",
                                "descricao"}
    Public p8CM2() As String = {"id",
                                "cm",
                                "descricao"}
#End Region
#Region "pCM3"
    Public p6CM3(,) As String = {{"Id", "E"},
                                 {"Sigla", "E"},
                                 {"Descricao", "E"}}
    Public p7CM3() As String = {"id",
                                "sigla",
                                "descricao"}
    Public p8CM3() As String = {"id",
                                "sigla",
                                "descricao"}
#End Region
#Region "pTipoCusto"
    ''' <summary>
    ''' Six rows coded in a mix of "E" and "C".
    ''' </summary>
    Public p6TipoCusto(,) As String = {{"Id", "E"},
                                       {"Ordem", "C"},
                                       {"Tipo Custo", "E"},
                                       {"Conta", "C"},
                                       {"Id HP", "C"},
                                       {"Descrição HP", "E"}}
    ''' <summary>
    ''' Uses three aliases, a, b and c, all of which must exist in the query. Two entries read a
    ''' descricao column from different aliases (positions 2 and 5), so under bare names they are
    ''' told apart only by position.
    ''' </summary>
    Public p7TipoCusto() As String = {"a.id",
                                      "a.cod_tipo_ordem",
                                      "b.descricao",
                                      "a.cod_conta",
                                      "a.id_hp",
                                      "c.descricao"}
    Public p8TipoCusto() As String = {"a.id",
                                      "a.cod_tipo_ordem",
                                      "b.descricao",
                                      "a.cod_conta",
                                      "a.id_hp",
                                      "c.descricao"}
#End Region
#Region "p Espelho Simples com ACOC"
    ''' <summary>
    ''' Several captions end in a trailing space ("Título ", "Conta ", "Data ACOC "), so any exact
    ''' string comparison against them must include that space.
    ''' </summary>
    Public p6EspelhoSimplesComACOC(,) As String = {{"Id", "D"},
                                        {"Ordem", "C"},
                                        {"Sub Ordem", "C"},
                                        {"Título ", "E"},
                                        {"Conta ", "C"},
                                        {"Data ACOC ", "C"}}
    ''' <summary>
    ''' The caption "Título " at position 3 maps to the column descricao, and "Data ACOC " maps to
    ''' acoc_dt_emissao.
    ''' </summary>
    Public p7EspelhoSimplesComACOC() As String = {"id_ordem",
                                   "cod_ordem",
                                   "sub_ordem",
                                   "descricao",
                                   "cod_conta",
                                   "acoc_dt_emissao"}
    Public p8EspelhoSimplesComACOC() As String = {"id_ordem",
                                   "cod_ordem",
                                   "sub_ordem",
                                   "descricao",
                                   "cod_conta",
                                   "acoc_dt_emissao"}
#End Region
#Region "p TipoOrdem"
    ''' <summary>
    ''' The "Conta " caption again carries a trailing space, as in the espelho table above.
    ''' </summary>
    Public p6TipoOrdem(,) As String = {{"Id", "D"},
{"Ordem", "C"},
{"Descrição", "E"},
{"Conta ", "C"}}
    Public p7TipoOrdem() As String = {"id_tipo_ordem",
   "cod_tipo_ordem",
   "descricao",
   "cod_conta"}
    Public p8TipoOrdem() As String = {"id_tipo_ordem",
"cod_tipo_ordem",
"descricao",
"cod_conta"}
#End Region
#Region "p ItemOrc"
    Public p6ItemOrc(,) As String = {{"Id", "D"},
{"Descrição", "E"}}
    Public p7ItemOrc() As String = {"id_item_orc",
"descricao"}
    Public p8ItemOrc() As String = {"id_item_orc",
"descricao"}
#End Region

#Region "p Orcamento"
    ''' <summary>
    ''' The caption "Código" maps to id_string and "Descrição" maps to descricao_obra, so labels do
    ''' not mirror column names.
    ''' </summary>
    Public p6Orcamento(,) As String = {{"Id", "D"},
{"Código", "C"},
{"Beneficiado", "E"},
{"Data", "C"},
{"Descrição", "E"}}
    Public p7Orcamento() As String = {"id",
"id_string",
"beneficiado",
"data",
"descricao_obra"
}
    Public p8Orcamento() As String = {"id",
"id_string",
"beneficiado",
"data",
"descricao_obra"
}
#End Region

#Region "p Classificacao"
    ''' <summary>
    ''' The caption "Descrição da Ordem " keeps a trailing space and pairs with the column titulo.
    ''' </summary>
    Public p6Classificacao(,) As String = {
                                            {"Id", "D"},
                                            {"Ordem", "C"},
                                            {"Sub Ordem", "C"},
                                            {"Descrição da Ordem ", "E"}
                                          }

    Public p7Classificacao() As String = {"id_classificacao",
                                            "cod_ordem",
                                            "sub_ordem",
                                            "titulo"
                                          }
    Public p8Classificacao() As String = {"id_classificacao",
                                            "cod_ordem",
                                            "sub_ordem",
                                            "titulo"
                                          }
#End Region

#Region "pConsorcio"
    ''' <summary>
    ''' The p6 table and p8 list each have three entries, while p7 lists five.
    ''' </summary>
    Public p6Consorcio(,) As String = {{"Id", "D"},
                                {"Descrição", "E"},
                                {"Sigla", "C"}}
    ''' <summary>
    ''' The first three entries line up with p6Consorcio and p8Consorcio by position. cnpj and
    ''' percentual, at positions 3 and 4, have no caption or p8 counterpart, so a single index
    ''' shared across all three arrays can only run from 0 to 2.
    ''' </summary>
    Public p7Consorcio() As String = {"id_consorcio",
                               "descricao",
                               "sigla",
                               "cnpj",
                               "percentual"}
    Public p8Consorcio() As String = {"id_consorcio",
                               "descricao",
                               "sigla"}
#End Region
#Region "pMaterialMov"
    ''' <summary>
    ''' The "Ordem" row is coded "E" here, while other Ordem rows in the module use "C".
    ''' </summary>
    Public p6MaterialMov(,) As String = {{"Id", "D"},
                                {"Ordem", "E"},
                                {"Sub Ordem", "C"},
                                {"Título", "E"}}
    Public p7MaterialMov() As String = {"id",
                               "cod_ordem",
                               "sub_ordem",
                               "titulo"}
    Public p8MaterialMov() As String = {"id",
                               "cod_ordem",
                               "sub_ordem",
                               "titulo"}
#End Region

#Region "p CentroCusto"
    Public p6CentroCusto(,) As String = {{"Id", "D"},
                                        {"Descricao", "E"}}
    Public p7CentroCusto() As String = {"id",
   "descricao"}
    Public p8CentroCusto() As String = {"id",
   "descricao"}
#End Region

#Region "p ContaContabil"
    ''' <summary>
    ''' The first row is captioned "Conta" rather than Id and carries the "D" code.
    ''' </summary>
    Public p6ContaContabil(,) As String = {{"Conta", "D"},
                                           {"Descrição", "E"}}
    Public p7ContaContabil() As String = {"conta",
   "descrição"}
    Public p8ContaContabil() As String = {"conta",
   "descrição"}
#End Region

#Region "p Material"
    ''' <summary>
    ''' Six captions starting with "Auxiliar", which lines up with id_auxiliar at p7Material(0).
    ''' </summary>
    Public p6Material(,) As String = {{"Auxiliar", "C"},
                                        {"Cód. Almox", "C"},
                                        {"Descricao", "E"},
                                        {"Unid", "C"},
                                        {"UC", "C"},
                                        {"Tipo UC", "C"}}
    ''' <summary>
    ''' Six entries aligned one-to-one with p6Material.
    ''' </summary>
    Public p7Material() As String = {"id_auxiliar",
                                    "id",
                                    "descricao",
                                    "unidade",
                                    "uc",
                                    "tipo_uc"}
    ''' <summary>
    ''' Omits id_auxiliar, so it has only five entries. p8Material(n) corresponds to p7Material(n +
    ''' 1); for example, p8Material(0) is "id", matching p7Material(1), not p7Material(0).
    ''' </summary>
    Public p8Material() As String = {"id",
                                    "descricao",
                                    "unidade",
                                    "uc",
                                    "tipo_uc"}
#End Region

#Region "p MaterialSimples"
    ''' <summary>
    ''' The same columns as the Material tables without the auxiliar column. Here all three arrays
    ''' have five entries aligned by position.
    ''' </summary>
    Public p6MaterialSimples(,) As String = {{"Cód. Almox", "C"},
                                        {"Descricao", "E"},
                                        {"Unid", "C"},
                                        {"UC", "C"},
                                        {"Tipo UC", "C"}}
    Public p7MaterialSimples() As String = {
                                    "id",
                                    "descricao",
                                    "unidade",
                                    "uc",
                                    "tipo_uc"}
    Public p8MaterialSimples() As String = {
                                    "id",
                                    "descricao",
                                    "unidade",
                                    "uc",
                                    "tipo_uc"}
#End Region
#Region "p BaixaODD"
    ''' <summary>
    ''' Twelve rows; only the Id and Qtdade rows use "D" and all others use "C".
    ''' </summary>
    Public p6BaixaODD(,) As String = {
                                        {"Id", "D"},
                                        {"Ordem", "C"},
                                        {"Sub Ordem", "C"},
                                        {"Tipo UC", "C"},
                                        {"Tipo Bem", "C"},
                                        {"A2", "C"},
                                        {"A3", "C"},
                                        {"A4", "C"},
                                        {"A5", "C"},
                                        {"A6", "C"},
                                        {"UAR", "C"},
                                        {"Qtdade", "D"}
                                        }
    ''' <summary>
    ''' Twelve entries matching p6BaixaODD by position, with the "UAR" caption over the column
    ''' id_uar.
    ''' </summary>
    Public p7BaixaODD() As String = {
                                    "id",
                                    "cod_ordem",
                                    "sub_ordem",
                                    "tipo_uc",
                                    "tipo_bem",
                                    "a2",
                                    "a3",
                                    "a4",
                                    "a5",
                                    "a6",
                                    "id_uar",
                                    "qtdade"
                                    }
    ''' <summary>
    ''' Lists only the first three columns (id, cod_ordem, sub_ordem), so positions 3 to 11 of the
    ''' p6 and p7 arrays have no p8 counterpart.
    ''' </summary>
    Public p8BaixaODD() As String = {
                                    "id",
                                    "cod_ordem",
                                    "sub_ordem"
                                    }
#End Region


End Module
