-- Modelo do banco de uma empresa (`vida_<empresa>`, ex.: vida_norte, vida_sul): tabelas de
-- cadastro, lançamentos, unitização, baixas, pesquisa, configuração e tabelas dos relatórios.
-- Colunas como o SQL de src/ as escreve. O db/load.sh aplica este arquivo a cada banco de
-- empresa, depois empresa_seed.sql e o empresa_<nome>.sql próprio da empresa.
-- Tabelas gravadas pelas telas levam data_hora_usuario e id_usuario.

-- Dados da empresa (uma linha); logotipo é lido com Image.FromStream.
CREATE TABLE empresa (
  id_empresa    INT NOT NULL,
  negocio       VARCHAR(100) NOT NULL DEFAULT '',
  nome          VARCHAR(150) NOT NULL DEFAULT '',
  nome_reduzido VARCHAR(50) NOT NULL DEFAULT '',
  logotipo      MEDIUMBLOB NULL,
  PRIMARY KEY (id_empresa)
);

-- Parâmetros lidos/gravados por getConfig/setConfig; a chave não distingue maiúsculas.
CREATE TABLE config (
  chave VARCHAR(100) NOT NULL,
  tipo  VARCHAR(20) NOT NULL DEFAULT 'String',
  valor TEXT NULL,
  PRIMARY KEY (chave)
);

-- Registro de erros (GravaErro).
CREATE TABLE log_erro (
  id         INT NOT NULL AUTO_INCREMENT,
  data_hora  DATETIME NULL,
  mensagem   TEXT NULL,
  sql_erro   TEXT NULL,
  id_usuario INT NULL,
  PRIMARY KEY (id)
);

-- Configuração da tela genérica frmCadPesquisa: por tabela (a primeira de SetarDadosPesquisa),
-- os campos que viram critério (filtro = 'S') e colunas da lista (coluna = 'S'), em `ordem`.
-- tipo_pesquisa 'I' = igual, outro = LIKE; formato '' / 'standard' / máscara / 'checkbox';
-- alinhamento 'C' centro, 'E' esquerda, outro direita.
CREATE TABLE pesquisa (
  tabela         VARCHAR(60) NOT NULL,
  campo          VARCHAR(60) NOT NULL,
  descricao      VARCHAR(60) NOT NULL DEFAULT '',
  filtro         CHAR(1) NOT NULL DEFAULT 'N',
  coluna         CHAR(1) NOT NULL DEFAULT 'S',
  ordem          INT NOT NULL DEFAULT 0,
  tipo_pesquisa  CHAR(1) NOT NULL DEFAULT 'P',
  formato        VARCHAR(30) NOT NULL DEFAULT '',
  tamanho_coluna INT NOT NULL DEFAULT 100,
  alinhamento    CHAR(1) NOT NULL DEFAULT 'E',
  PRIMARY KEY (tabela, campo)
);

-- ---------------------------------------------------------------- cadastros simples
CREATE TABLE cad_hp (
  id_hp             INT NOT NULL AUTO_INCREMENT,
  descricao         VARCHAR(150) NOT NULL DEFAULT '',
  data_hora_usuario DATETIME NULL,
  id_usuario        INT NULL,
  PRIMARY KEY (id_hp)
);

CREATE TABLE cad_contrato (
  id_contrato       INT NOT NULL AUTO_INCREMENT,
  descricao         VARCHAR(150) NOT NULL DEFAULT '',
  data_hora_usuario DATETIME NULL,
  id_usuario        INT NULL,
  PRIMARY KEY (id_contrato)
);

CREATE TABLE cad_item_orc (
  id_item_orc       INT NOT NULL AUTO_INCREMENT,
  descricao         VARCHAR(150) NOT NULL DEFAULT '',
  data_hora_usuario DATETIME NULL,
  id_usuario        INT NULL,
  PRIMARY KEY (id_item_orc)
);

CREATE TABLE cad_nat_custo (
  id_nat_custo      INT NOT NULL AUTO_INCREMENT,
  descricao         VARCHAR(150) NOT NULL DEFAULT '',
  data_hora_usuario DATETIME NULL,
  id_usuario        INT NULL,
  PRIMARY KEY (id_nat_custo)
);

CREATE TABLE cad_programa (
  id_programa       INT NOT NULL AUTO_INCREMENT,
  descricao         VARCHAR(150) NOT NULL DEFAULT '',
  data_hora_usuario DATETIME NULL,
  id_usuario        INT NULL,
  PRIMARY KEY (id_programa)
);

CREATE TABLE cad_setor (
  id_setor          INT NOT NULL AUTO_INCREMENT,
  descricao         VARCHAR(150) NOT NULL DEFAULT '',
  sigla             VARCHAR(20) NOT NULL DEFAULT '',
  data_hora_usuario DATETIME NULL,
  id_usuario        INT NULL,
  PRIMARY KEY (id_setor)
);

CREATE TABLE cad_consorcio (
  id_consorcio      INT NOT NULL AUTO_INCREMENT,
  descricao         VARCHAR(150) NOT NULL DEFAULT '',
  sigla             VARCHAR(20) NOT NULL DEFAULT '',
  cnpj              VARCHAR(20) NOT NULL DEFAULT '',
  percentual        DECIMAL(9,4) NOT NULL DEFAULT 0,
  data_hora_usuario DATETIME NULL,
  id_usuario        INT NULL,
  PRIMARY KEY (id_consorcio)
);

CREATE TABLE cad_tipo_instalacao (
  id        INT NOT NULL AUTO_INCREMENT,
  descricao VARCHAR(150) NOT NULL DEFAULT '',
  PRIMARY KEY (id)
);

-- ---------------------------------------------------------------- contas e ordens
-- Plano de contas local (frmCadContaContabil, frmDePara2015); a coluna leva cedilha e til.
CREATE TABLE ctb_plano_contas (
  conta       VARCHAR(30) NOT NULL,
  `descrição` VARCHAR(150) NOT NULL DEFAULT '',
  grau        INT NOT NULL DEFAULT 0,
  tipo        CHAR(1) NOT NULL DEFAULT 'S',
  status      VARCHAR(10) NOT NULL DEFAULT 'ATIVA',
  PRIMARY KEY (conta)
);

-- Contas de ordem por modelo (ODI, ODD, ...).
CREATE TABLE cad_conta (
  cod_conta    VARCHAR(30) NOT NULL,
  descricao    VARCHAR(150) NOT NULL DEFAULT '',
  modelo_ordem VARCHAR(3) NOT NULL,
  PRIMARY KEY (cod_conta, modelo_ordem)
);

CREATE TABLE cad_tipo_ordem (
  id_tipo_ordem     INT NOT NULL AUTO_INCREMENT,
  cod_tipo_ordem    VARCHAR(20) NOT NULL DEFAULT '',
  descricao         VARCHAR(150) NOT NULL DEFAULT '',
  cod_conta         VARCHAR(30) NULL,
  modelo_ordem      VARCHAR(3) NOT NULL DEFAULT '',
  data_hora_usuario DATETIME NULL,
  id_usuario        INT NULL,
  PRIMARY KEY (id_tipo_ordem),
  KEY ix_cad_tipo_ordem_cod (modelo_ordem, cod_tipo_ordem)
);

-- Ordens (cod_ordem é o código do tipo de ordem; sub_ordem identifica a obra).
-- situacao: 'E' em andamento, 'C' concluída. joa: valor de JOA da ordem (exportação de projetos).
CREATE TABLE cad_ordem (
  id_ordem            INT NOT NULL AUTO_INCREMENT,
  id_tipo_ordem       INT NULL,
  cod_tipo_ordem      VARCHAR(20) NOT NULL DEFAULT '',
  cod_ordem           VARCHAR(20) NOT NULL DEFAULT '',
  sub_ordem           VARCHAR(30) NOT NULL DEFAULT '',
  descricao           VARCHAR(255) NOT NULL DEFAULT '',
  descr_detalhada     TEXT NULL,
  modelo_ordem        VARCHAR(3) NOT NULL DEFAULT '',
  cod_conta           VARCHAR(30) NULL,
  endereco            VARCHAR(255) NOT NULL DEFAULT '',
  tensao              VARCHAR(30) NOT NULL DEFAULT '',
  classificacao       VARCHAR(60) NOT NULL DEFAULT '',
  tipo                VARCHAR(60) NOT NULL DEFAULT '',
  tipo_obra           VARCHAR(60) NOT NULL DEFAULT '',
  situacao            CHAR(1) NOT NULL DEFAULT 'E',
  item_orc            INT NULL,
  id_tipo_instalacao  INT NULL,
  cm1                 INT NULL,
  cm2                 INT NULL,
  cm3                 INT NULL,
  dt_inicio           DATE NULL,
  dt_fim              DATE NULL,
  dt_soli             DATE NULL,
  acoc_dt_emissao     DATE NULL,
  acoc_dt_energizacao DATE NULL,
  acoc_obs            TEXT NULL,
  part_fin_cons       DECIMAL(15,2) NULL,
  perc_financiado     DECIMAL(9,4) NULL,
  joa                 DECIMAL(15,2) NULL,
  data_hora_usuario   DATETIME NULL,
  id_usuario          INT NULL,
  PRIMARY KEY (id_ordem),
  KEY ix_cad_ordem_cod (modelo_ordem, cod_ordem, sub_ordem)
);

-- Classificação contábil da ordem (contas marcadas em cad_classificacao_item).
CREATE TABLE cad_classificacao (
  id_classificacao  INT NOT NULL AUTO_INCREMENT,
  id_ordem          INT NULL,
  cod_ordem         VARCHAR(20) NOT NULL DEFAULT '',
  sub_ordem         VARCHAR(30) NOT NULL DEFAULT '',
  titulo            VARCHAR(255) NOT NULL DEFAULT '',
  modelo_ordem      VARCHAR(3) NOT NULL DEFAULT '',
  data_hora_usuario DATETIME NULL,
  id_usuario        INT NULL,
  PRIMARY KEY (id_classificacao)
);

CREATE TABLE cad_classificacao_item (
  id_classificacao INT NOT NULL,
  cod_conta        VARCHAR(30) NOT NULL,
  dt_sit           DATE NULL,
  PRIMARY KEY (id_classificacao, cod_conta)
);

-- Tipos de custo por modelo de ordem; tipo 'D' débito, 'C' crédito. Os códigos vão de 1 ao
-- último sem saltos (frmCadContabilizacao usa cod_tipo_custo - 1 como índice do combo).
CREATE TABLE cad_tipo_custo (
  cod_tipo_custo INT NOT NULL,
  modelo_ordem   VARCHAR(3) NOT NULL,
  descricao      VARCHAR(150) NOT NULL DEFAULT '',
  tipo           CHAR(1) NOT NULL DEFAULT 'D',
  PRIMARY KEY (modelo_ordem, cod_tipo_custo)
);

-- Contabilização: contas de débito/crédito por tipo de ordem, conta e tipo de custo.
CREATE TABLE cad_custo_contab (
  id                INT NOT NULL AUTO_INCREMENT,
  id_tipo_ordem     INT NULL,
  cod_tipo_ordem    VARCHAR(20) NOT NULL DEFAULT '',
  cod_conta         VARCHAR(30) NOT NULL DEFAULT '',
  cod_tipo_custo    INT NULL,
  id_hp             INT NULL,
  modelo_ordem      VARCHAR(3) NOT NULL DEFAULT '',
  data_hora_usuario DATETIME NULL,
  id_usuario        INT NULL,
  PRIMARY KEY (id)
);

CREATE TABLE cad_custo_contab_item (
  id_custo_contab INT NOT NULL,
  conta           VARCHAR(30) NOT NULL DEFAULT '',
  tipo            CHAR(1) NOT NULL DEFAULT 'D',
  KEY ix_cad_custo_contab_item (id_custo_contab)
);

-- ---------------------------------------------------------------- lançamentos
CREATE TABLE lan_custo (
  id_lan_custo        INT NOT NULL AUTO_INCREMENT,
  id_ordem            INT NULL,
  id_tipo_ordem       INT NULL,
  cod_ordem           VARCHAR(20) NOT NULL DEFAULT '',
  sub_ordem           VARCHAR(30) NOT NULL DEFAULT '',
  conta               VARCHAR(30) NOT NULL DEFAULT '',
  titulo              VARCHAR(255) NOT NULL DEFAULT '',
  cod_tipo_custo      INT NULL,
  data                DATE NULL,
  num_doc             VARCHAR(30) NOT NULL DEFAULT '',
  valor               DECIMAL(15,2) NOT NULL DEFAULT 0,
  id_hp               INT NULL,
  compl_hp            VARCHAR(255) NOT NULL DEFAULT '',
  conta_contabil      VARCHAR(30) NULL,
  lancto_contab_custo TINYINT(1) NOT NULL DEFAULT 0,
  lancto_manual       TINYINT(1) NOT NULL DEFAULT 0,
  verificar_data      TINYINT(1) NOT NULL DEFAULT 0,
  modelo_ordem        VARCHAR(3) NULL,
  data_hora_usuario   DATETIME NULL,
  id_usuario          INT NULL,
  PRIMARY KEY (id_lan_custo),
  KEY ix_lan_custo_ordem (modelo_ordem, cod_ordem, sub_ordem, conta),
  KEY ix_lan_custo_data (data)
);

CREATE TABLE lan_custo_item (
  id_lan_custo_item INT NOT NULL AUTO_INCREMENT,
  id_lan_custo      INT NOT NULL,
  cod_conta_contab  VARCHAR(30) NOT NULL DEFAULT '',
  tipo              CHAR(1) NOT NULL DEFAULT 'D',
  valor             DECIMAL(15,2) NOT NULL DEFAULT 0,
  modelo_ordem      VARCHAR(3) NULL,
  PRIMARY KEY (id_lan_custo_item),
  KEY ix_lan_custo_item (id_lan_custo)
);

-- Partidas contábeis de rateio e JOA (frmLanRateio, frmProJoa).
CREATE TABLE lan_contabil (
  id_custo      INT NOT NULL,
  id_tipo_custo INT NULL,
  conta         VARCHAR(30) NOT NULL DEFAULT '',
  valor         DECIMAL(15,2) NOT NULL DEFAULT 0,
  complemento   VARCHAR(255) NOT NULL DEFAULT '',
  tipo          CHAR(1) NOT NULL DEFAULT 'D',
  KEY ix_lan_contabil (id_custo)
);

-- ---------------------------------------------------------------- materiais
-- id é o código do almoxarifado; o mesmo id pode existir uma vez como UC (uc = 1) e uma como
-- componente menor (uc = 0). Códigos vazios são gravados como NULL.
CREATE TABLE material (
  id_auxiliar        INT NOT NULL AUTO_INCREMENT,
  id                 INT NOT NULL,
  uc                 TINYINT(1) NOT NULL DEFAULT 0,
  descricao          VARCHAR(255) NOT NULL DEFAULT '',
  descricao_det      TEXT NULL,
  unidade            VARCHAR(10) NOT NULL DEFAULT '',
  forma_cadast       CHAR(1) NOT NULL DEFAULT '',
  tipo_uc            VARCHAR(10) NULL,
  tipo_uc_descricao  VARCHAR(100) NOT NULL DEFAULT '',
  tipo_uc2           VARCHAR(10) NULL,
  tipo_uc2_descricao VARCHAR(100) NOT NULL DEFAULT '',
  tipo_uc3           VARCHAR(10) NULL,
  tipo_uc3_descricao VARCHAR(100) NOT NULL DEFAULT '',
  tipo_bem           VARCHAR(10) NULL,
  tipo_bem_descricao VARCHAR(100) NOT NULL DEFAULT '',
  a2                 VARCHAR(10) NULL,
  a2_descricao       VARCHAR(100) NOT NULL DEFAULT '',
  a3                 VARCHAR(10) NULL,
  a3_descricao       VARCHAR(100) NOT NULL DEFAULT '',
  a4                 VARCHAR(10) NULL,
  a4_descricao       VARCHAR(100) NOT NULL DEFAULT '',
  a5                 VARCHAR(10) NULL,
  a5_descricao       VARCHAR(100) NOT NULL DEFAULT '',
  a6                 VARCHAR(10) NULL,
  a6_descricao       VARCHAR(100) NOT NULL DEFAULT '',
  uar                VARCHAR(10) NULL,
  uar_descricao      VARCHAR(100) NOT NULL DEFAULT '',
  data_hora_usuario  DATETIME NULL,
  id_usuario         INT NULL,
  PRIMARY KEY (id_auxiliar),
  KEY ix_material_id (id)
);

-- Movimentação de material (só é lida/atualizada pelo De/Para contábil 2015).
CREATE TABLE material_mov (
  id            INT NOT NULL AUTO_INCREMENT,
  data          DATE NULL,
  conta         VARCHAR(30) NOT NULL DEFAULT '',
  conta_debito  VARCHAR(30) NOT NULL DEFAULT '',
  conta_credito VARCHAR(30) NOT NULL DEFAULT '',
  PRIMARY KEY (id)
);

-- Unidades de cadastro (adições). id_principal agrupa as linhas de um lançamento individual.
CREATE TABLE cad_material_unitizado (
  id_material_unitizado INT NOT NULL AUTO_INCREMENT,
  id_principal          INT NULL,
  sequencia             INT NULL,
  id_ordem              INT NULL,
  cod_ordem             VARCHAR(20) NOT NULL DEFAULT '',
  sub_ordem             VARCHAR(30) NOT NULL DEFAULT '',
  conta                 VARCHAR(30) NOT NULL DEFAULT '',
  titulo                VARCHAR(255) NOT NULL DEFAULT '',
  docto                 VARCHAR(30) NOT NULL DEFAULT '',
  id_material           INT NULL,
  forma_cadastro        VARCHAR(20) NOT NULL DEFAULT '',
  qtdade                DECIMAL(15,4) NOT NULL DEFAULT 0,
  valor                 DECIMAL(15,2) NOT NULL DEFAULT 0,
  valor_original        DECIMAL(15,2) NOT NULL DEFAULT 0,
  valor_uc              DECIMAL(15,2) NULL,
  valor_com             DECIMAL(15,2) NULL,
  valor_ca              DECIMAL(15,2) NULL,
  data_imobilizacao     DATE NULL,
  unidade               VARCHAR(10) NOT NULL DEFAULT '',
  tipo_uc               VARCHAR(10) NULL,
  tipo_bem              VARCHAR(10) NULL,
  a2                    VARCHAR(10) NOT NULL DEFAULT '00',
  descricao_a2          VARCHAR(100) NOT NULL DEFAULT '',
  a3                    VARCHAR(10) NOT NULL DEFAULT '00',
  descricao_a3          VARCHAR(100) NOT NULL DEFAULT '',
  a4                    VARCHAR(10) NOT NULL DEFAULT '00',
  descricao_a4          VARCHAR(100) NOT NULL DEFAULT '',
  a5                    VARCHAR(10) NOT NULL DEFAULT '00',
  descricao_a5          VARCHAR(100) NOT NULL DEFAULT '',
  a6                    VARCHAR(10) NOT NULL DEFAULT '00',
  descricao_a6          VARCHAR(100) NOT NULL DEFAULT '',
  id_uar                INT NULL,
  nome_uc               VARCHAR(100) NOT NULL DEFAULT '',
  nome_uar              VARCHAR(100) NOT NULL DEFAULT '',
  localizacao           VARCHAR(255) NOT NULL DEFAULT '',
  conta_debito          VARCHAR(30) NOT NULL DEFAULT '',
  conta_credito         VARCHAR(30) NOT NULL DEFAULT '',
  fabricante            VARCHAR(100) NOT NULL DEFAULT '',
  modelo                VARCHAR(100) NOT NULL DEFAULT '',
  origem                VARCHAR(20) NOT NULL DEFAULT '',
  ano_fabricacao        VARCHAR(4) NOT NULL DEFAULT '',
  num_serie             VARCHAR(50) NOT NULL DEFAULT '',
  num_patrimonial       VARCHAR(50) NOT NULL DEFAULT '',
  descricao_completa    TEXT NULL,
  id_tipo_instalacao    INT NULL,
  id_cm1                INT NULL,
  id_cm2                INT NULL,
  id_cm3                INT NULL,
  vlr_part_doa_1        DECIMAL(15,2) NOT NULL DEFAULT 0,
  vlr_part_doa_2        DECIMAL(15,2) NOT NULL DEFAULT 0,
  vlr_part_doa_3        DECIMAL(15,2) NOT NULL DEFAULT 0,
  vlr_part_doa_4        DECIMAL(15,2) NOT NULL DEFAULT 0,
  vlr_part_doa_5        DECIMAL(15,2) NOT NULL DEFAULT 0,
  vlr_part_doa_6        DECIMAL(15,2) NOT NULL DEFAULT 0,
  vlr_part_doa_7        DECIMAL(15,2) NOT NULL DEFAULT 0,
  lancto_individual     TINYINT(1) NOT NULL DEFAULT 0,
  data_hora_usuario     DATETIME NULL,
  id_usuario            INT NULL,
  PRIMARY KEY (id_material_unitizado),
  KEY ix_cad_material_unitizado_ordem (cod_ordem, sub_ordem),
  KEY ix_cad_material_unitizado_principal (id_principal)
);

-- Baixas (ODD); individual = 1 para as lançadas em frmBaixaIndividual.
CREATE TABLE baixas_odd (
  id                 INT NOT NULL AUTO_INCREMENT,
  registro_imob      VARCHAR(50) NOT NULL DEFAULT '',
  num_patrimonial    VARCHAR(50) NOT NULL DEFAULT '',
  cod_ordem          VARCHAR(20) NOT NULL DEFAULT '',
  sub_ordem          VARCHAR(30) NOT NULL DEFAULT '',
  conta              VARCHAR(30) NOT NULL DEFAULT '',
  titulo             VARCHAR(255) NOT NULL DEFAULT '',
  id_material        INT NULL,
  qtdade             DECIMAL(15,4) NOT NULL DEFAULT 0,
  tipo_uc            VARCHAR(10) NULL,
  descricao_uc       VARCHAR(100) NOT NULL DEFAULT '',
  tipo_bem           VARCHAR(10) NULL,
  descricao_bem      VARCHAR(100) NOT NULL DEFAULT '',
  a2                 VARCHAR(10) NOT NULL DEFAULT '00',
  descricao_a2       VARCHAR(100) NOT NULL DEFAULT '',
  a3                 VARCHAR(10) NOT NULL DEFAULT '00',
  descricao_a3       VARCHAR(100) NOT NULL DEFAULT '',
  a4                 VARCHAR(10) NOT NULL DEFAULT '00',
  descricao_a4       VARCHAR(100) NOT NULL DEFAULT '',
  a5                 VARCHAR(10) NOT NULL DEFAULT '00',
  descricao_a5       VARCHAR(100) NOT NULL DEFAULT '',
  a6                 VARCHAR(10) NOT NULL DEFAULT '00',
  descricao_a6       VARCHAR(100) NOT NULL DEFAULT '',
  id_uar             INT NULL,
  descricao_uar      VARCHAR(100) NOT NULL DEFAULT '',
  id_tipo_instalacao INT NULL,
  id_cm1             INT NULL,
  id_cm2             INT NULL,
  id_cm3             INT NULL,
  individual         TINYINT(1) NOT NULL DEFAULT 0,
  mes                VARCHAR(2) NOT NULL DEFAULT '',
  ano                VARCHAR(4) NOT NULL DEFAULT '',
  data               DATE NULL,
  data_hora_usuario  DATETIME NULL,
  id_usuario         INT NULL,
  PRIMARY KEY (id),
  KEY ix_baixas_odd_ordem (cod_ordem, sub_ordem)
);

-- ---------------------------------------------------------------- tabelas dos relatórios
-- (temp_balancete, tmp_razao_por_conta e rel_ano são TEMPORARY, criadas pelos próprios
-- relatórios na sessão.)

-- Recriada a cada impressão do Espelho da Ordem, que começa com DROP TABLE (sem IF EXISTS):
-- precisa existir antes da primeira vez.
CREATE TABLE temp_rel_espelho (
  descricao VARCHAR(50) NOT NULL DEFAULT '',
  valor     DOUBLE NULL DEFAULT NULL
);

-- Mesma definição do CREATE TABLE IF NOT EXISTS de Form1 (custos por unitização).
CREATE TABLE temp_rel_custos_unitizacao (
  cod_ordem            VARCHAR(10) DEFAULT NULL,
  sub_ordem            VARCHAR(20) DEFAULT NULL,
  tipo_uc              VARCHAR(3) DEFAULT NULL,
  data_imobilizacao    DATE DEFAULT NULL,
  titulo               VARCHAR(255) DEFAULT NULL,
  id_tipo_instalacao   INT DEFAULT NULL,
  descricao_instalacao VARCHAR(255) DEFAULT NULL,
  conta_debito         VARCHAR(25) DEFAULT NULL,
  total_uc             DOUBLE DEFAULT NULL,
  total_com            DOUBLE DEFAULT NULL,
  total_ca             DOUBLE DEFAULT NULL,
  pessoal              DOUBLE DEFAULT NULL,
  serv_terceiros       DOUBLE DEFAULT NULL,
  transporte           DOUBLE DEFAULT NULL,
  outros_custos        DOUBLE DEFAULT NULL,
  joa                  DOUBLE DEFAULT NULL,
  part_financeira      DOUBLE DEFAULT NULL,
  enc_financeiro       DOUBLE DEFAULT NULL,
  outros_creditos      DOUBLE DEFAULT NULL
);
