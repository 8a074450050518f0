-- Stand-in for the outside warehouse (almoxarifado) system's database (config
-- integracao.bd.almox = 'almox'): material, the stock items frmImportarMatAlmox offers for
-- registration, and familia, the item families (first two digits of the five-digit item code).

-- uc: 1 = unidade de cadastro, 0 = componente menor; saldo_fisico = 1 quando há estoque físico.
CREATE TABLE material (
  id           INT NOT NULL,
  uc           TINYINT(1) NOT NULL DEFAULT 0,
  descricao    VARCHAR(255) NOT NULL DEFAULT '',
  unidade      VARCHAR(10) NOT NULL DEFAULT '',
  saldo_fisico TINYINT(1) NOT NULL DEFAULT 0,
  PRIMARY KEY (id)
);

CREATE TABLE familia (
  id INT NOT NULL,
  PRIMARY KEY (id)
);

INSERT INTO familia (id) VALUES (10), (20);

-- 10001 e 20005 já existem no cadastro do programa; 10003 está sem saldo e 30001 não tem família.
INSERT INTO material (id, uc, descricao, unidade, saldo_fisico) VALUES
  (10001, 1, 'MEDIDOR ELETRÔNICO MONOFÁSICO', 'PC', 1),
  (10002, 1, 'MEDIDOR ELETRÔNICO TRIFÁSICO', 'PC', 1),
  (10003, 1, 'MEDIDOR ELETROMECÂNICO', 'PC', 0),
  (20005, 0, 'PARAFUSO M16 X 250', 'PC', 1),
  (20006, 0, 'ARRUELA QUADRADA 38 MM', 'PC', 1),
  (30001, 0, 'CABO DE AÇO 6,4 MM', 'M', 1);
