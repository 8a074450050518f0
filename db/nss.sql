-- Banco `nss`: usuários, empresas por usuário, sistemas, perfis e estrutura de menus.
-- Colunas como o código as usa (frmCadastroUsuarios, frmSelecionarRegional, frmPrincipal,
-- modPermissaoMenu, frmLogin). Aplicado pelo db/load.sh sobre um banco vazio.

-- Sistemas que usam este banco de usuários; a linha é achada por prefixo_tabelas ('vida_').
CREATE TABLE sistemas (
  id              INT NOT NULL AUTO_INCREMENT,
  prefixo_tabelas VARCHAR(50) NOT NULL,
  PRIMARY KEY (id),
  UNIQUE KEY uk_sistemas_prefixo (prefixo_tabelas)
);

-- Senha guardada como Crypt(senha); comparação sensível a maiúsculas (utf8mb4_bin).
CREATE TABLE usuarios (
  id            INT NOT NULL AUTO_INCREMENT,
  nome          VARCHAR(100) NOT NULL DEFAULT '',
  login         VARCHAR(50) NOT NULL,
  senha         VARCHAR(50) COLLATE utf8mb4_bin NOT NULL DEFAULT '',
  perfil_menu   INT NULL,
  administrador TINYINT(1) NOT NULL DEFAULT 0,
  ultimo_acesso DATETIME NULL,
  PRIMARY KEY (id),
  UNIQUE KEY uk_usuarios_login (login)
);

-- Empresa = nome do banco sem o prefixo (ex.: 'NORTE' para vida_norte).
CREATE TABLE usuarios_empresas (
  id_usuario   INT NOT NULL,
  empresa      VARCHAR(50) NOT NULL,
  id_sistema   INT NOT NULL,
  id_permissao TINYINT(1) NOT NULL DEFAULT 0,
  PRIMARY KEY (id_usuario, id_sistema, empresa)
);

-- Perfis de menu (combo "Perfil" do cadastro de usuários).
CREATE TABLE permissao_menu (
  id_permissao INT NOT NULL AUTO_INCREMENT,
  descricao    VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (id_permissao)
);

-- Itens de menu habilitados/ocultos por perfil (frmPrincipal.confMenus).
CREATE TABLE permissao_menu_det (
  id_detalhe   INT NOT NULL AUTO_INCREMENT,
  id_sistema   INT NOT NULL,
  id_permissao INT NOT NULL,
  name         VARCHAR(100) NOT NULL,
  habilitado   TINYINT(1) NOT NULL DEFAULT 1,
  PRIMARY KEY (id_detalhe),
  KEY ix_permissao_menu_det (id_sistema, id_permissao)
);

-- Estrutura dos menus gravada por GravaMenusSistema (ids em pré-ordem; raiz com id_parent -1).
CREATE TABLE menu_sistema (
  id_sistema  INT NOT NULL,
  id_parent   INT NOT NULL,
  id_children INT NOT NULL,
  name        VARCHAR(100) NOT NULL DEFAULT '',
  text        VARCHAR(255) NOT NULL DEFAULT '',
  PRIMARY KEY (id_sistema, id_children)
);

-- Registro de erros (GravaErro) enquanto nenhuma empresa está aberta.
CREATE TABLE log_erro (
  id         INT NOT NULL AUTO_INCREMENT,
  data_hora  DATETIME NULL,
  mensagem   TEXT NULL,
  sql_erro   TEXT NULL,
  id_usuario INT NULL,
  PRIMARY KEY (id)
);

-- ---------------------------------------------------------------- dados iniciais
INSERT INTO sistemas (id, prefixo_tabelas) VALUES (1, 'vida_');

INSERT INTO permissao_menu (id_permissao, descricao) VALUES
  (1, 'ADMINISTRADOR'),
  (2, 'CONSULTA');

-- Login admin / senha admin (gravada como Crypt("admin") = 'fcjni'); perfil 0 = todos os menus.
-- id 1 (usuário comum): o acesso às empresas passa pela checagem de usuarios_empresas.
INSERT INTO usuarios (id, nome, login, senha, perfil_menu, administrador) VALUES
  (1, 'Administrador', 'admin', 'fcjni', 0, 1);

INSERT INTO usuarios_empresas (id_usuario, empresa, id_sistema, id_permissao) VALUES
  (1, 'NORTE', 1, 1),
  (1, 'SUL', 1, 1);
