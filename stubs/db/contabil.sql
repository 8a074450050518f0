-- Stand-in for the outside accounting system's database (config integracao.bd.contabil =
-- 'contabil'): the ledger tables FrmExportarContabilidade posts to — lote (batches), diario
-- (entry headers) and diario_det (entry lines). Only the columns the program reads or writes.

-- Lote contábil; status 'A' = aberto (aceita lançamentos), 'F' = fechado.
CREATE TABLE lote (
  id                INT NOT NULL AUTO_INCREMENT,
  id_string         VARCHAR(30) NOT NULL,
  descricao         VARCHAR(150) NOT NULL DEFAULT '',
  anomes            INT NULL,
  status            CHAR(1) NOT NULL DEFAULT 'A',
  tipo              CHAR(1) NOT NULL DEFAULT 'P',
  ativo             TINYINT(1) NOT NULL DEFAULT 1,
  id_usuario        INT NULL,
  data_hora_usuario DATETIME NULL,
  PRIMARY KEY (id),
  KEY ix_lote_id_string (id_string)
);

-- Cabeçalho do lançamento; id_origem 4 / descricao_origem 'VIDA' marcam os do programa.
CREATE TABLE diario (
  id                INT NOT NULL AUTO_INCREMENT,
  id_lote           INT NULL,
  id_string_lote    VARCHAR(30) NOT NULL DEFAULT '',
  descricao_lote    VARCHAR(150) NOT NULL DEFAULT '',
  anomes            INT NULL,
  data              DATE NULL,
  tipo              CHAR(1) NOT NULL DEFAULT '',
  partida           CHAR(1) NOT NULL DEFAULT '',
  conciliado        TINYINT(1) NOT NULL DEFAULT 0,
  obs               TEXT NULL,
  id_origem         INT NULL,
  descricao_origem  VARCHAR(30) NOT NULL DEFAULT '',
  string_origem     VARCHAR(100) NOT NULL DEFAULT '',
  id_usuario        INT NULL,
  nome_usuario      VARCHAR(100) NOT NULL DEFAULT '',
  data_hora_usuario DATETIME NULL,
  PRIMARY KEY (id),
  KEY ix_diario_origem (id_origem, descricao_origem, data)
);

-- Linhas do lançamento; somem com o cabeçalho (o estorno apaga só o diario).
CREATE TABLE diario_det (
  id                         INT NOT NULL AUTO_INCREMENT,
  id_diario                  INT NOT NULL,
  id_conta                   INT NULL,
  descricao_conta            VARCHAR(150) NOT NULL DEFAULT '',
  conta_formatada            VARCHAR(30) NOT NULL DEFAULT '',
  valor                      DECIMAL(15,2) NOT NULL DEFAULT 0,
  id_historico_padrao        INT NULL,
  descricao_historico_padrao VARCHAR(255) NOT NULL DEFAULT '',
  deb_cred                   CHAR(1) NOT NULL DEFAULT 'D',
  PRIMARY KEY (id),
  KEY ix_diario_det (id_diario),
  CONSTRAINT fk_diario_det_diario FOREIGN KEY (id_diario) REFERENCES diario (id) ON DELETE CASCADE
);

-- Um lote já fechado, para o caso em que a exportação deve ser recusada.
INSERT INTO lote (id, id_string, descricao, anomes, status, tipo, ativo, id_usuario, data_hora_usuario) VALUES
  (1, 'FECHADO', 'LOTE ENCERRADO', 202611, 'F', 'P', 1, 1, '2026-11-30 18:00:00');
