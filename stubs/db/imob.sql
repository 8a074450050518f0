-- Stand-in for the outside fixed-asset system's database (config integracao.bd.imob = 'imob'):
-- imob, the registered assets (frmBaixaIndividual.LocalizarBem, the patrimony-number check of
-- frmUnitizacaoIndividual, frmLocalizarImob), and cad_uar, the UAR catalogue that
-- frmUnitizacaoIndividual copies into vida.cad_uar with SELECT * (same columns, same order).

-- Bem patrimonial: id + sequencia identificam o bem; descricao é o que frmLocalizarImob lista.
CREATE TABLE imob (
  id              INT NOT NULL,
  sequencia       INT NOT NULL DEFAULT 1,
  num_patrimonial VARCHAR(50) NOT NULL DEFAULT '',
  registro        VARCHAR(50) NOT NULL DEFAULT '',
  descricao       VARCHAR(255) NOT NULL DEFAULT '',
  PRIMARY KEY (id, sequencia),
  KEY ix_imob_num_patrimonial (num_patrimonial)
);

CREATE TABLE cad_uar (
  id_uar      INT NOT NULL,
  id_tipo_uc  INT NOT NULL,
  descricao   VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (id_tipo_uc, id_uar)
);

INSERT INTO imob (id, sequencia, num_patrimonial, registro, descricao) VALUES
  (1001, 1, 'PAT-000101', 'REG-2019-0001', 'TRANSFORMADOR MONOFÁSICO 15 KVA'),
  (1001, 2, 'PAT-000102', 'REG-2019-0002', 'TRANSFORMADOR MONOFÁSICO 15 KVA - RESERVA'),
  (1002, 1, 'PAT-000201', 'REG-2020-0015', 'POSTE DE CONCRETO 11 M'),
  (1003, 1, 'PAT-000301', 'REG-2021-0100', 'MEDIDOR ELETRÔNICO TRIFÁSICO');

INSERT INTO cad_uar (id_uar, id_tipo_uc, descricao) VALUES
  (1, 160, 'REDE DE DISTRIBUIÇÃO'),
  (1, 295, 'MEDIÇÃO'),
  (2, 295, 'MEDIÇÃO INDIRETA'),
  (1, 345, 'REDE DE DISTRIBUIÇÃO'),
  (1, 565, 'TRANSFORMAÇÃO DE DISTRIBUIÇÃO');
