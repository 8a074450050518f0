-- Banco `vida`: catálogos comuns a todas as empresas (modelos de ordem, tipos de UC e de bem,
-- tabelas de atributos, UAR e centros modulares). Aplicado pelo db/load.sh sobre um banco vazio.

-- Modelos de ordem oferecidos na escolha de empresa (NLA nunca é listado).
CREATE TABLE cad_modelo_ordem (
  modelo_ordem VARCHAR(3) NOT NULL,
  descricao    VARCHAR(100) NOT NULL DEFAULT '',
  ordem        INT NOT NULL DEFAULT 0,
  PRIMARY KEY (modelo_ordem)
);

CREATE TABLE cad_tipo_uc (
  cod_tipo_uc INT NOT NULL,
  descricao   VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (cod_tipo_uc)
);

-- a2..a6 dão o nome, em cad_tabela.tabela, da tabela de cada atributo do bem ('' = sem atributo).
CREATE TABLE cad_tipo_bem (
  cod_tipo_uc  INT NOT NULL,
  cod_tipo_bem INT NOT NULL,
  descricao    VARCHAR(100) NOT NULL DEFAULT '',
  a2           VARCHAR(30) NOT NULL DEFAULT '',
  a3           VARCHAR(30) NOT NULL DEFAULT '',
  a4           VARCHAR(30) NOT NULL DEFAULT '',
  a5           VARCHAR(30) NOT NULL DEFAULT '',
  a6           VARCHAR(30) NOT NULL DEFAULT '',
  PRIMARY KEY (cod_tipo_uc, cod_tipo_bem)
);

-- Valores dos atributos, agrupados por tabela.
CREATE TABLE cad_tabela (
  tabela    VARCHAR(30) NOT NULL,
  codigo    INT NOT NULL,
  descricao VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (tabela, codigo)
);

-- Mesma ordem de colunas do cad_uar do banco do IMOB (frmUnitizacaoIndividual copia com SELECT *).
CREATE TABLE cad_uar (
  id_uar      INT NOT NULL,
  id_tipo_uc  INT NOT NULL,
  descricao   VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (id_tipo_uc, id_uar)
);

-- Centros modulares 1 a 3 (id 9 é o padrão gravado quando o campo fica vazio).
CREATE TABLE cad_cm1 (
  id        INT NOT NULL,
  sigla     VARCHAR(10) NOT NULL DEFAULT '',
  descricao VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (id)
);

CREATE TABLE cad_cm2 (
  id        INT NOT NULL,
  cm        VARCHAR(10) NOT NULL DEFAULT '',
  descricao VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (id)
);

CREATE TABLE cad_cm3 (
  id        INT NOT NULL,
  sigla     VARCHAR(10) NOT NULL DEFAULT '',
  descricao VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (id)
);

-- ---------------------------------------------------------------- dados iniciais
INSERT INTO cad_modelo_ordem (modelo_ordem, descricao, ordem) VALUES
  ('ODI', 'ORDEM DE IMOBILIZAÇÃO', 1),
  ('ODD', 'ORDEM DE DESATIVAÇÃO', 2),
  ('ODA', 'ORDEM DE ALIENAÇÃO', 3),
  ('ODC', 'ORDEM DE DISPÊNDIO A CAPITALIZAR', 4),
  ('NLA', 'NÃO LISTADA', 99);

INSERT INTO cad_tipo_uc (cod_tipo_uc, descricao) VALUES
  (160, 'CONDUTOR'),
  (295, 'MEDIDOR'),
  (345, 'POSTE'),
  (565, 'TRANSFORMADOR DE DISTRIBUIÇÃO');

INSERT INTO cad_tipo_bem (cod_tipo_uc, cod_tipo_bem, descricao, a2, a3, a4, a5, a6) VALUES
  (160, 1, 'CONDUTOR DE ALUMÍNIO', 'BITOLA', 'FASES', '', '', ''),
  (295, 1, 'MEDIDOR ELETRÔNICO', 'TENSAO', 'FASES', '', '', ''),
  (345, 1, 'POSTE DE CONCRETO', 'ALTURA', 'ESFORCO', '', '', ''),
  (565, 1, 'TRANSFORMADOR MONOFÁSICO', 'TENSAO', 'FASES', 'POTENCIA', '', ''),
  (565, 2, 'TRANSFORMADOR TRIFÁSICO', 'TENSAO', 'FASES', 'POTENCIA', '', '');

INSERT INTO cad_tabela (tabela, codigo, descricao) VALUES
  ('ALTURA', 1, '9 METROS'),
  ('ALTURA', 2, '11 METROS'),
  ('BITOLA', 1, '2 AWG'),
  ('BITOLA', 2, '1/0 AWG'),
  ('ESFORCO', 1, '300 DAN'),
  ('ESFORCO', 2, '600 DAN'),
  ('FASES', 1, 'MONOFÁSICO'),
  ('FASES', 2, 'BIFÁSICO'),
  ('FASES', 3, 'TRIFÁSICO'),
  ('POTENCIA', 1, '15 KVA'),
  ('POTENCIA', 2, '45 KVA'),
  ('TENSAO', 1, '13,8 KV'),
  ('TENSAO', 2, '34,5 KV');

INSERT INTO cad_uar (id_uar, id_tipo_uc, descricao) VALUES
  (1, 160, 'REDE DE DISTRIBUIÇÃO'),
  (1, 295, 'MEDIÇÃO'),
  (1, 345, 'REDE DE DISTRIBUIÇÃO'),
  (1, 565, 'TRANSFORMAÇÃO DE DISTRIBUIÇÃO');

INSERT INTO cad_cm1 (id, sigla, descricao) VALUES
  (1, 'URB', 'URBANO'),
  (2, 'RUR', 'RURAL'),
  (9, 'NA', 'NÃO SE APLICA');

INSERT INTO cad_cm2 (id, cm, descricao) VALUES
  (1, 'AER', 'AÉREO'),
  (2, 'SUB', 'SUBTERRÂNEO'),
  (9, 'NA', 'NÃO SE APLICA');

INSERT INTO cad_cm3 (id, sigla, descricao) VALUES
  (1, 'MT', 'MÉDIA TENSÃO'),
  (2, 'BT', 'BAIXA TENSÃO'),
  (9, 'NA', 'NÃO SE APLICA');
