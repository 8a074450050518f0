-- Stand-in for the outside accounting system's chart of accounts, database `ctb` (read by
-- FrmExportarContabilidade and frmCadContabilizacao as ctb.plano_contas): one row per account
-- and company; the program uses the active grade-7 accounts of its company (empresa.id_empresa).

CREATE TABLE plano_contas (
  id              INT NOT NULL AUTO_INCREMENT,
  id_empresa      INT NOT NULL,
  conta_impressao VARCHAR(30) NOT NULL,
  descricao       VARCHAR(150) NOT NULL DEFAULT '',
  grau            INT NOT NULL DEFAULT 7,
  ativo           TINYINT(1) NOT NULL DEFAULT 1,
  PRIMARY KEY (id),
  KEY ix_plano_contas (id_empresa, conta_impressao)
);

-- Mesmas contas para as empresas 1 (NORTE) e 2 (SUL); uma sintética (grau 1) e uma inativa.
INSERT INTO plano_contas (id_empresa, conta_impressao, descricao, grau, ativo) VALUES
  (1, '1', 'ATIVO', 1, 1),
  (1, '1132.1.01.01.001', 'ALMOXARIFADO - MATERIAL EM ESTOQUE', 7, 1),
  (1, '1232.1.01.01.001', 'IMOBILIZADO EM CURSO - MATERIAL', 7, 1),
  (1, '1232.1.01.01.002', 'IMOBILIZADO EM CURSO - MÃO DE OBRA', 7, 1),
  (1, '1232.2.01.01.001', 'IMOBILIZADO EM SERVIÇO - DISTRIBUIÇÃO', 7, 1),
  (1, '2111.1.01.01.001', 'FORNECEDORES', 7, 1),
  (1, '6105.1.01.01.001', 'PESSOAL - TRANSFERÊNCIA PARA ORDENS', 7, 1),
  (1, '6105.1.01.01.999', 'PESSOAL - CONTA ENCERRADA', 7, 0),
  (2, '1', 'ATIVO', 1, 1),
  (2, '1132.1.01.01.001', 'ALMOXARIFADO - MATERIAL EM ESTOQUE', 7, 1),
  (2, '1232.1.01.01.001', 'IMOBILIZADO EM CURSO - MATERIAL', 7, 1),
  (2, '1232.1.01.01.002', 'IMOBILIZADO EM CURSO - MÃO DE OBRA', 7, 1),
  (2, '1232.2.01.01.001', 'IMOBILIZADO EM SERVIÇO - DISTRIBUIÇÃO', 7, 1),
  (2, '2111.1.01.01.001', 'FORNECEDORES', 7, 1),
  (2, '6105.1.01.01.001', 'PESSOAL - TRANSFERÊNCIA PARA ORDENS', 7, 1);
