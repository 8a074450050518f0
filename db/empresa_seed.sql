-- Dados iniciais comuns a todo banco de empresa (aplicado depois de empresa.sql): parâmetros,
-- configuração da pesquisa, tipos de custo e um pequeno conjunto de cadastros e lançamentos
-- (mês contábil 12/2026) para as telas e relatórios terem com o que trabalhar.

-- ---------------------------------------------------------------- parâmetros (getConfig)
-- Bancos de integração: contábil, IMOB e almoxarifado (stubs/db/). sistema.versaoExecutavel
-- fica ausente: a primeira entrada grava os menus e o número da versão.
INSERT INTO config (chave, tipo, valor) VALUES
  ('MES_CONTABIL', 'String', '12'),
  ('ANO_CONTABIL', 'String', '2026'),
  ('integracao.bd.contabil', 'String', 'contabil'),
  ('integracao.bd.imob', 'String', 'imob'),
  ('integracao.bd.almox', 'String', 'almox'),
  ('empresa.pre_operacional', 'String', '0'),
  ('calculo_unitizacao', 'String', ''),
  ('espelho.assinatura1', 'String', ''),
  ('espelho.assinatura2', 'String', ''),
  ('espelho.assinatura3', 'String', ''),
  ('espelho.assinatura4', 'String', '');

-- ---------------------------------------------------------------- pesquisa (frmCadPesquisa)
-- Uma configuração para cada tabela que as telas mandam pesquisar. A ordem das colunas segue
-- o que cada tela lê de volta (SubItems(n)).
INSERT INTO pesquisa (tabela, campo, descricao, filtro, coluna, ordem, tipo_pesquisa, formato, tamanho_coluna, alinhamento) VALUES
  -- UC: SubItems(0) = código
  ('vida.cad_tipo_uc', 'cod_tipo_uc', 'Código', 'S', 'S', 1, 'I', '', 70, 'D'),
  ('vida.cad_tipo_uc', 'descricao', 'Descrição', 'S', 'S', 2, 'P', '', 300, 'E'),
  -- Tipo de bem (a = cad_tipo_bem, b = cad_tipo_uc): SubItems(0) = UC, (1) = bem
  ('vida.cad_tipo_bem', 'a.cod_tipo_uc', 'Tipo UC', 'N', 'S', 1, 'I', '', 70, 'D'),
  ('vida.cad_tipo_bem', 'a.cod_tipo_bem', 'Tipo Bem', 'S', 'S', 2, 'I', '', 70, 'D'),
  ('vida.cad_tipo_bem', 'a.descricao', 'Descrição', 'S', 'S', 3, 'P', '', 300, 'E'),
  ('vida.cad_tipo_bem', 'b.descricao', 'Descrição UC', 'N', 'S', 4, 'P', '', 200, 'E'),
  -- Atributos: SubItems(1) = código
  ('vida.cad_tabela', 'tabela', 'Tabela', 'N', 'S', 1, 'I', '', 100, 'E'),
  ('vida.cad_tabela', 'codigo', 'Código', 'S', 'S', 2, 'I', '', 70, 'D'),
  ('vida.cad_tabela', 'descricao', 'Descrição', 'S', 'S', 3, 'P', '', 300, 'E'),
  -- UAR: SubItems(0) = id_uar
  ('vida.cad_uar', 'id_uar', 'UAR', 'S', 'S', 1, 'I', '', 70, 'D'),
  ('vida.cad_uar', 'descricao', 'Descrição', 'S', 'S', 2, 'P', '', 300, 'E'),
  ('vida.cad_uar', 'id_tipo_uc', 'Tipo UC', 'N', 'S', 3, 'I', '', 70, 'D'),
  -- Centros modulares: SubItems(0) = id
  ('vida.cad_cm1', 'id', 'Id', 'S', 'S', 1, 'I', '', 60, 'D'),
  ('vida.cad_cm1', 'sigla', 'Sigla', 'S', 'S', 2, 'P', '', 80, 'C'),
  ('vida.cad_cm1', 'descricao', 'Descrição', 'S', 'S', 3, 'P', '', 250, 'E'),
  ('vida.cad_cm2', 'id', 'Id', 'S', 'S', 1, 'I', '', 60, 'D'),
  ('vida.cad_cm2', 'cm', 'Centro Modular', 'S', 'S', 2, 'P', '', 80, 'C'),
  ('vida.cad_cm2', 'descricao', 'Descrição', 'S', 'S', 3, 'P', '', 250, 'E'),
  ('vida.cad_cm3', 'id', 'Id', 'S', 'S', 1, 'I', '', 60, 'D'),
  ('vida.cad_cm3', 'sigla', 'Sigla', 'S', 'S', 2, 'P', '', 80, 'C'),
  ('vida.cad_cm3', 'descricao', 'Descrição', 'S', 'S', 3, 'P', '', 250, 'E'),
  -- Usuários: SubItems(0) = id
  ('nss.usuarios', 'id', 'Id', 'S', 'S', 1, 'I', '', 60, 'D'),
  ('nss.usuarios', 'login', 'Login', 'S', 'S', 2, 'P', '', 120, 'E'),
  ('nss.usuarios', 'nome', 'Nome', 'S', 'S', 3, 'P', '', 250, 'E'),
  -- Cadastros com id + descrição: SubItems(0) = id
  ('cad_nat_custo', 'id_nat_custo', 'Id', 'S', 'S', 1, 'I', '', 60, 'D'),
  ('cad_nat_custo', 'descricao', 'Descrição', 'S', 'S', 2, 'P', '', 300, 'E'),
  ('cad_programa', 'id_programa', 'Id', 'S', 'S', 1, 'I', '', 60, 'D'),
  ('cad_programa', 'descricao', 'Descrição', 'S', 'S', 2, 'P', '', 300, 'E'),
  ('cad_setor', 'id_setor', 'Id', 'S', 'S', 1, 'I', '', 60, 'D'),
  ('cad_setor', 'descricao', 'Descrição', 'S', 'S', 2, 'P', '', 300, 'E'),
  ('cad_setor', 'sigla', 'Sigla', 'S', 'S', 3, 'P', '', 80, 'C'),
  ('cad_hp', 'id_hp', 'Id', 'S', 'S', 1, 'I', '', 60, 'D'),
  ('cad_hp', 'descricao', 'Descrição', 'S', 'S', 2, 'P', '', 300, 'E'),
  ('cad_contrato', 'id_contrato', 'Id', 'S', 'S', 1, 'I', '', 60, 'D'),
  ('cad_contrato', 'descricao', 'Descrição', 'S', 'S', 2, 'P', '', 300, 'E'),
  ('cad_item_orc', 'id_item_orc', 'Id', 'S', 'S', 1, 'I', '', 60, 'D'),
  ('cad_item_orc', 'descricao', 'Descrição', 'S', 'S', 2, 'P', '', 300, 'E'),
  ('cad_consorcio', 'id_consorcio', 'Id', 'S', 'S', 1, 'I', '', 60, 'D'),
  ('cad_consorcio', 'descricao', 'Descrição', 'S', 'S', 2, 'P', '', 300, 'E'),
  ('cad_consorcio', 'sigla', 'Sigla', 'S', 'S', 3, 'P', '', 80, 'C'),
  ('cad_tipo_instalacao', 'id', 'Id', 'S', 'S', 1, 'I', '', 60, 'D'),
  ('cad_tipo_instalacao', 'descricao', 'Descrição', 'S', 'S', 2, 'P', '', 300, 'E'),
  -- Tipo de ordem: SubItems(0) = id_tipo_ordem
  ('cad_tipo_ordem', 'id_tipo_ordem', 'Id', 'S', 'S', 1, 'I', '', 60, 'D'),
  ('cad_tipo_ordem', 'cod_tipo_ordem', 'Ordem', 'S', 'S', 2, 'P', '', 80, 'C'),
  ('cad_tipo_ordem', 'descricao', 'Descrição', 'S', 'S', 3, 'P', '', 300, 'E'),
  ('cad_tipo_ordem', 'cod_conta', 'Conta', 'S', 'S', 4, 'P', '', 100, 'C'),
  -- Conta: SubItems(0) = cod_conta
  ('cad_conta', 'cod_conta', 'Conta', 'S', 'S', 1, 'P', '', 100, 'C'),
  ('cad_conta', 'descricao', 'Descrição', 'S', 'S', 2, 'P', '', 300, 'E'),
  -- Ordem: SubItems(0) = id_ordem, (1) = ordem, (2) = sub-ordem, (4) = conta
  ('cad_ordem', 'id_ordem', 'Id', 'S', 'S', 1, 'I', '', 60, 'D'),
  ('cad_ordem', 'cod_ordem', 'Ordem', 'S', 'S', 2, 'P', '', 80, 'C'),
  ('cad_ordem', 'sub_ordem', 'Sub Ordem', 'S', 'S', 3, 'P', '', 80, 'C'),
  ('cad_ordem', 'descricao', 'Título', 'S', 'S', 4, 'P', '', 300, 'E'),
  ('cad_ordem', 'cod_conta', 'Conta', 'N', 'S', 5, 'P', '', 100, 'C'),
  -- Classificação: SubItems(0) = id, (1) = ordem, (2) = sub-ordem
  ('cad_classificacao', 'id_classificacao', 'Id', 'S', 'S', 1, 'I', '', 60, 'D'),
  ('cad_classificacao', 'cod_ordem', 'Ordem', 'S', 'S', 2, 'P', '', 80, 'C'),
  ('cad_classificacao', 'sub_ordem', 'Sub Ordem', 'S', 'S', 3, 'P', '', 80, 'C'),
  ('cad_classificacao', 'titulo', 'Título', 'S', 'S', 4, 'P', '', 300, 'E'),
  -- Contabilização: SubItems(0) = id
  ('cad_custo_contab', 'id', 'Id', 'S', 'S', 1, 'I', '', 60, 'D'),
  ('cad_custo_contab', 'cod_tipo_ordem', 'Ordem', 'S', 'S', 2, 'P', '', 80, 'C'),
  ('cad_custo_contab', 'cod_conta', 'Conta', 'S', 'S', 3, 'P', '', 100, 'C'),
  ('cad_custo_contab', 'cod_tipo_custo', 'Tipo Custo', 'N', 'S', 4, 'I', '', 70, 'D'),
  -- Custo: SubItems(0) = id_lan_custo
  ('lan_custo', 'id_lan_custo', 'Id', 'S', 'S', 1, 'I', '', 60, 'D'),
  ('lan_custo', 'cod_ordem', 'Ordem', 'S', 'S', 2, 'P', '', 80, 'C'),
  ('lan_custo', 'sub_ordem', 'Sub Ordem', 'S', 'S', 3, 'P', '', 80, 'C'),
  ('lan_custo', 'data', 'Data', 'N', 'S', 4, 'P', '', 80, 'C'),
  ('lan_custo', 'valor', 'Valor', 'N', 'S', 5, 'P', 'standard', 90, 'D'),
  -- Conta contábil: SubItems(0) = conta
  ('ctb_plano_contas', 'conta', 'Conta', 'S', 'S', 1, 'P', '', 120, 'C'),
  ('ctb_plano_contas', 'descrição', 'Descrição', 'S', 'S', 2, 'P', '', 300, 'E'),
  -- Unitização individual: SubItems(0) = id
  ('cad_material_unitizado', 'id_material_unitizado', 'Id', 'S', 'S', 1, 'I', '', 60, 'D'),
  ('cad_material_unitizado', 'cod_ordem', 'Ordem', 'S', 'S', 2, 'P', '', 80, 'C'),
  ('cad_material_unitizado', 'sub_ordem', 'Sub Ordem', 'S', 'S', 3, 'P', '', 80, 'C'),
  ('cad_material_unitizado', 'tipo_uc', 'Tipo UC', 'S', 'S', 4, 'I', '', 70, 'C'),
  ('cad_material_unitizado', 'descricao_completa', 'Descrição', 'S', 'S', 5, 'P', '', 300, 'E'),
  -- Baixa individual: SubItems(0) = id
  ('baixas_odd', 'id', 'Id', 'S', 'S', 1, 'I', '', 60, 'D'),
  ('baixas_odd', 'cod_ordem', 'Ordem', 'S', 'S', 2, 'P', '', 80, 'C'),
  ('baixas_odd', 'sub_ordem', 'Sub Ordem', 'S', 'S', 3, 'P', '', 80, 'C'),
  ('baixas_odd', 'tipo_uc', 'Tipo UC', 'N', 'S', 4, 'I', '', 70, 'C'),
  ('baixas_odd', 'qtdade', 'Qtdade', 'N', 'S', 5, 'P', 'standard', 80, 'D');

-- ---------------------------------------------------------------- tipos de custo
-- ODI e ODC: 1 e 2 material, 3 e 4 base do rateio, 6 rateio, 8 JOA (ODI), 10 encargos (JOA da
-- ODC), 11 outros créditos, 12 transferência para o imobilizado (unitização).
INSERT INTO cad_tipo_custo (cod_tipo_custo, modelo_ordem, descricao, tipo) VALUES
  (1, 'ODI', 'MATERIAL APLICADO', 'D'),
  (2, 'ODI', 'MATERIAL DEVOLVIDO', 'C'),
  (3, 'ODI', 'MÃO DE OBRA PRÓPRIA', 'D'),
  (4, 'ODI', 'SERVIÇOS DE TERCEIROS', 'D'),
  (5, 'ODI', 'TRANSPORTE', 'D'),
  (6, 'ODI', 'RATEIO ADMINISTRAÇÃO CENTRAL', 'D'),
  (7, 'ODI', 'OUTROS CUSTOS', 'D'),
  (8, 'ODI', 'JUROS SOBRE OBRAS EM ANDAMENTO', 'D'),
  (9, 'ODI', 'PARTICIPAÇÃO FINANCEIRA DO CONSUMIDOR', 'C'),
  (10, 'ODI', 'ENCARGOS FINANCEIROS', 'D'),
  (11, 'ODI', 'OUTROS CRÉDITOS', 'C'),
  (12, 'ODI', 'TRANSFERÊNCIA PARA O IMOBILIZADO', 'C'),
  (1, 'ODC', 'MATERIAL APLICADO', 'D'),
  (2, 'ODC', 'MATERIAL DEVOLVIDO', 'C'),
  (3, 'ODC', 'MÃO DE OBRA PRÓPRIA', 'D'),
  (4, 'ODC', 'SERVIÇOS DE TERCEIROS', 'D'),
  (5, 'ODC', 'TRANSPORTE', 'D'),
  (6, 'ODC', 'RATEIO ADMINISTRAÇÃO CENTRAL', 'D'),
  (7, 'ODC', 'OUTROS CUSTOS', 'D'),
  (8, 'ODC', 'JUROS SOBRE OBRAS EM ANDAMENTO', 'D'),
  (9, 'ODC', 'PARTICIPAÇÃO FINANCEIRA DO CONSUMIDOR', 'C'),
  (10, 'ODC', 'ENCARGOS FINANCEIROS', 'D'),
  (11, 'ODC', 'OUTROS CRÉDITOS', 'C'),
  (12, 'ODC', 'TRANSFERÊNCIA PARA O IMOBILIZADO', 'C'),
-- ODD: 5 e 6 base do rateio, 8 rateio, 12 encerramento.
  (1, 'ODD', 'MATERIAL APLICADO', 'D'),
  (2, 'ODD', 'MATERIAL RETIRADO', 'C'),
  (3, 'ODD', 'VALOR DO BEM BAIXADO', 'D'),
  (4, 'ODD', 'DEPRECIAÇÃO ACUMULADA', 'C'),
  (5, 'ODD', 'MÃO DE OBRA PRÓPRIA', 'D'),
  (6, 'ODD', 'SERVIÇOS DE TERCEIROS', 'D'),
  (7, 'ODD', 'TRANSPORTE', 'D'),
  (8, 'ODD', 'RATEIO ADMINISTRAÇÃO CENTRAL', 'D'),
  (9, 'ODD', 'OUTROS CUSTOS', 'D'),
  (10, 'ODD', 'SUCATA', 'C'),
  (11, 'ODD', 'OUTROS CRÉDITOS', 'C'),
  (12, 'ODD', 'ENCERRAMENTO DA DESATIVAÇÃO', 'C'),
-- ODA: 4 e 5 base do rateio, 7 rateio, 11 lucro e 12 perda no encerramento mensal.
  (1, 'ODA', 'VALOR DO BEM ALIENADO', 'D'),
  (2, 'ODA', 'DEPRECIAÇÃO ACUMULADA', 'C'),
  (3, 'ODA', 'RECEITA DA ALIENAÇÃO', 'C'),
  (4, 'ODA', 'MÃO DE OBRA PRÓPRIA', 'D'),
  (5, 'ODA', 'SERVIÇOS DE TERCEIROS', 'D'),
  (6, 'ODA', 'TRANSPORTE', 'D'),
  (7, 'ODA', 'RATEIO ADMINISTRAÇÃO CENTRAL', 'D'),
  (8, 'ODA', 'OUTROS CUSTOS', 'D'),
  (9, 'ODA', 'OUTROS DÉBITOS', 'D'),
  (10, 'ODA', 'OUTROS CRÉDITOS', 'C'),
  (11, 'ODA', 'LUCRO NA ALIENAÇÃO', 'D'),
  (12, 'ODA', 'PERDA NA ALIENAÇÃO', 'C');

-- ---------------------------------------------------------------- cadastros
INSERT INTO cad_hp (id_hp, descricao) VALUES
  (1, 'PAGAMENTO A FORNECEDOR'),
  (2, 'APROPRIAÇÃO DE MÃO DE OBRA'),
  (3, 'REQUISIÇÃO DE MATERIAL');

INSERT INTO cad_item_orc (id_item_orc, descricao) VALUES
  (1, 'OBRAS DE EXPANSÃO'),
  (2, 'OBRAS DE MELHORIA');

INSERT INTO cad_contrato (id_contrato, descricao) VALUES (1, 'CONTRATO DE CONSTRUÇÃO DE REDES');
INSERT INTO cad_nat_custo (id_nat_custo, descricao) VALUES (1, 'CUSTO DIRETO');
INSERT INTO cad_programa (id_programa, descricao) VALUES (1, 'PROGRAMA DE EXPANSÃO');
INSERT INTO cad_setor (id_setor, descricao, sigla) VALUES (1, 'ENGENHARIA', 'ENG');
INSERT INTO cad_consorcio (id_consorcio, descricao, sigla, cnpj, percentual) VALUES
  (1, 'CONSÓRCIO RIO CLARO', 'CRC', '11222333000181', 50);

INSERT INTO cad_tipo_instalacao (id, descricao) VALUES
  (1, 'REDE DE DISTRIBUIÇÃO URBANA'),
  (2, 'REDE DE DISTRIBUIÇÃO RURAL'),
  (3, 'SUBESTAÇÃO');

-- Contas contábeis locais (mesmos códigos de ctb.plano_contas.conta_impressao).
INSERT INTO ctb_plano_contas (conta, `descrição`, grau, tipo, status) VALUES
  ('1132.1.01.01.001', 'ALMOXARIFADO - MATERIAL EM ESTOQUE', 7, 'S', 'ATIVA'),
  ('1232.1.01.01.001', 'IMOBILIZADO EM CURSO - MATERIAL', 7, 'S', 'ATIVA'),
  ('1232.1.01.01.002', 'IMOBILIZADO EM CURSO - MÃO DE OBRA', 7, 'S', 'ATIVA'),
  ('1232.2.01.01.001', 'IMOBILIZADO EM SERVIÇO - DISTRIBUIÇÃO', 7, 'S', 'ATIVA'),
  ('2111.1.01.01.001', 'FORNECEDORES', 7, 'S', 'ATIVA'),
  ('6105.1.01.01.001', 'PESSOAL - TRANSFERÊNCIA PARA ORDENS', 7, 'S', 'ATIVA');

-- Contas de ordem por modelo.
INSERT INTO cad_conta (cod_conta, descricao, modelo_ordem) VALUES
  ('1232.1.01', 'IMOBILIZADO EM CURSO - DISTRIBUIÇÃO', 'ODI'),
  ('1232.3.01', 'DESATIVAÇÃO EM CURSO - DISTRIBUIÇÃO', 'ODD'),
  ('1119.2.01', 'ALIENAÇÃO DE BENS E DIREITOS EM CURSO', 'ODA'),
  ('1232.3.03.04', 'DISPÊNDIOS A CAPITALIZAR - ESTUDOS E PROJETOS', 'ODC');

INSERT INTO cad_tipo_ordem (id_tipo_ordem, cod_tipo_ordem, descricao, cod_conta, modelo_ordem) VALUES
  (1, '10001', 'EXPANSÃO DA REDE URBANA', '1232.1.01', 'ODI'),
  (2, '10002', 'MELHORIA DA REDE RURAL', '1232.1.01', 'ODI'),
  (3, '20001', 'DESATIVAÇÃO DE REDE', '1232.3.01', 'ODD'),
  (4, '30001', 'ALIENAÇÃO DE SUCATA', '1119.2.01', 'ODA'),
  (5, '40001', 'ESTUDOS E PROJETOS', '1232.3.03.04', 'ODC');

INSERT INTO cad_ordem (id_ordem, id_tipo_ordem, cod_tipo_ordem, cod_ordem, sub_ordem, descricao, descr_detalhada,
                       modelo_ordem, cod_conta, endereco, tensao, classificacao, tipo, tipo_obra, situacao,
                       item_orc, id_tipo_instalacao, cm1, cm2, cm3, dt_inicio, dt_fim, dt_soli,
                       acoc_dt_emissao, acoc_dt_energizacao, acoc_obs, part_fin_cons, perc_financiado, joa) VALUES
  (1, 1, '10001', '10001', '0001', 'EXTENSÃO DE REDE - BAIRRO NOVO', 'EXTENSÃO DE REDE DE MÉDIA E BAIXA TENSÃO',
   'ODI', '1232.1.01', 'RUA DAS FLORES, 100', '13,8 KV', 'EXPANSÃO', 'REDE', 'URBANA', 'E',
   1, 1, 1, 1, 1, '2026-10-01', NULL, '2026-09-15', NULL, NULL, '', 0, 0, 0),
  (2, 2, '10002', '10002', '0001', 'REFORÇO DE REDE RURAL - SÍTIO ALTO', 'REFORÇO DE REDE MONOFÁSICA',
   'ODI', '1232.1.01', 'ESTRADA DO SÍTIO ALTO, KM 3', '13,8 KV', 'MELHORIA', 'REDE', 'RURAL', 'C',
   2, 2, 2, 1, 1, '2026-08-01', '2026-11-30', '2026-07-20', '2026-12-10', '2026-12-05', 'ENERGIZADA', 0, 0, 0),
  (3, 3, '20001', '20001', '0001', 'RETIRADA DE REDE - AVENIDA VELHA', '',
   'ODD', '1232.3.01', 'AVENIDA VELHA, 500', '13,8 KV', 'DESATIVAÇÃO', 'REDE', 'URBANA', 'E',
   NULL, 1, 1, 1, 1, '2026-11-01', NULL, '2026-10-20', NULL, NULL, '', 0, 0, 0),
  (4, 4, '30001', '30001', '0001', 'VENDA DE TRANSFORMADORES USADOS', '',
   'ODA', '1119.2.01', '', '', 'ALIENAÇÃO', 'EQUIPAMENTO', '', 'E',
   NULL, NULL, 9, 9, 9, '2026-12-01', NULL, '2026-11-25', '2026-12-15', NULL, '', 0, 0, 0),
  (5, 5, '40001', '40001', '0001', 'PROJETO DE NOVA SUBESTAÇÃO', '',
   'ODC', '1232.3.03.04', '', '69 KV', 'ESTUDO', 'PROJETO', '', 'E',
   NULL, 3, 9, 9, 9, '2026-06-01', NULL, '2026-05-20', NULL, NULL, '', 0, 0, 0);

INSERT INTO cad_classificacao (id_classificacao, id_ordem, cod_ordem, sub_ordem, titulo, modelo_ordem) VALUES
  (1, 1, '10001', '0001', 'EXTENSÃO DE REDE - BAIRRO NOVO', 'ODI');
INSERT INTO cad_classificacao_item (id_classificacao, cod_conta, dt_sit) VALUES
  (1, '1232.1.01', '2026-10-01');

-- Contabilização da ODI 10001 / 1232.1.01: material (1), mão de obra (3) e unitização (12).
INSERT INTO cad_custo_contab (id, id_tipo_ordem, cod_tipo_ordem, cod_conta, cod_tipo_custo, id_hp, modelo_ordem) VALUES
  (1, 1, '10001', '1232.1.01', 1, 3, 'ODI'),
  (2, 1, '10001', '1232.1.01', 3, 2, 'ODI'),
  (3, 1, '10001', '1232.1.01', 12, NULL, 'ODI');
INSERT INTO cad_custo_contab_item (id_custo_contab, conta, tipo) VALUES
  (1, '1232.1.01.01.001', 'D'),
  (1, '1132.1.01.01.001', 'C'),
  (2, '1232.1.01.01.002', 'D'),
  (2, '6105.1.01.01.001', 'C'),
  (3, '1232.2.01.01.001', 'D'),
  (3, '1232.1.01.01.001', 'C');

-- Dois custos da ODI 10001/0001 em 12/2026, com suas partidas.
INSERT INTO lan_custo (id_lan_custo, id_ordem, id_tipo_ordem, cod_ordem, sub_ordem, conta, titulo, cod_tipo_custo,
                       data, num_doc, valor, id_hp, compl_hp, lancto_contab_custo, lancto_manual, verificar_data, modelo_ordem) VALUES
  (1, 1, 1, '10001', '0001', '1232.1.01', 'EXTENSÃO DE REDE - BAIRRO NOVO', 1,
   '2026-12-05', 'REQ-001', 1500.00, 3, 'MATERIAL APLICADO NA OBRA', 1, 0, 0, 'ODI'),
  (2, 1, 1, '10001', '0001', '1232.1.01', 'EXTENSÃO DE REDE - BAIRRO NOVO', 3,
   '2026-12-10', 'FOLHA-12', 800.00, 2, 'MÃO DE OBRA DE DEZEMBRO', 1, 0, 0, 'ODI');
INSERT INTO lan_custo_item (id_lan_custo, cod_conta_contab, tipo, valor, modelo_ordem) VALUES
  (1, '1232.1.01.01.001', 'D', 1500.00, 'ODI'),
  (1, '1132.1.01.01.001', 'C', 1500.00, 'ODI'),
  (2, '1232.1.01.01.002', 'D', 800.00, 'ODI'),
  (2, '6105.1.01.01.001', 'C', 800.00, 'ODI');

-- Materiais já cadastrados (ids do almoxarifado, stubs/db/almox.sql).
INSERT INTO material (id_auxiliar, id, uc, descricao, descricao_det, unidade, forma_cadast,
                      tipo_uc, tipo_uc_descricao, tipo_bem, tipo_bem_descricao, a2, a2_descricao, a3, a3_descricao, uar, uar_descricao) VALUES
  (1, 10001, 1, 'MEDIDOR ELETRÔNICO MONOFÁSICO', '', 'PC', 'I',
   '295', 'MEDIDOR', '01', 'MEDIDOR ELETRÔNICO', '1', '13,8 KV', '1', 'MONOFÁSICO', '01', 'MEDIÇÃO'),
  (2, 20005, 0, 'PARAFUSO M16 X 250', '', 'PC', '',
   NULL, '', NULL, '', NULL, '', NULL, '', NULL, '');
