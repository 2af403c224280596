-- ElleNia / fentaNia WMS: the program's database (schemas, tables, the nextval function, menu and
-- sequence rows, application login). Written for MariaDB 10.11 standing in for MySQL:
-- load with `mariadb < db/ellenia.sql` (server: lower_case_table_names=1, sql_mode=NO_ENGINE_SUBSTITUTION).
-- Re-runnable: every schema is dropped and made again; no users, products or stock are shipped.

SET NAMES utf8mb4;

DROP DATABASE IF EXISTS emidia;
DROP DATABASE IF EXISTS fentania;
DROP DATABASE IF EXISTS ellenia;
DROP DATABASE IF EXISTS sglinx;
DROP DATABASE IF EXISTS comprasext;

CREATE DATABASE fentania   DEFAULT CHARACTER SET utf8mb4;
CREATE DATABASE ellenia    DEFAULT CHARACTER SET utf8mb4;
CREATE DATABASE sglinx     DEFAULT CHARACTER SET utf8mb4;
CREATE DATABASE comprasext DEFAULT CHARACTER SET utf8mb4;
CREATE DATABASE emidia     DEFAULT CHARACTER SET utf8mb4;

-- =====================================================================================
-- fentania: the WMS (also the connection's default database for unqualified names)
-- =====================================================================================
USE fentania;

-- Addresses. endereco is the main table; endereco2 (same columns) is the put-away's own.
CREATE TABLE endereco (
  idendereco      INT AUTO_INCREMENT PRIMARY KEY,
  deposito        INT,
  rua             INT,
  predio          INT,
  nivel           INT,
  apto            INT,
  tipoender       VARCHAR(5),                -- AP picking, AE pulmao
  tipopal         INT DEFAULT 1,
  codestrutura    INT DEFAULT 1,
  codarmazenagem  INT DEFAULT 1,
  situacao        VARCHAR(1) DEFAULT 'L',    -- L free, O occupied
  bloqueio        VARCHAR(1) DEFAULT 'N',
  area            VARCHAR(10) DEFAULT '',
  codprod         INT DEFAULT 0,
  qt              DOUBLE DEFAULT 0,
  qtbloqueada     DOUBLE DEFAULT 0,
  dtval           DATETIME NULL,
  datavalidade    DATETIME NULL,
  dtultalter      DATETIME NULL,
  codfuncultalter INT NULL,
  pckrotativo     VARCHAR(1) DEFAULT 'N',
  status          VARCHAR(1) NULL,
  tipoalocacao    VARCHAR(1) NULL,
  numcoleta       BIGINT NULL,
  codfilial       INT NULL,
  codendereco     INT NULL
);
CREATE TABLE endereco2 LIKE endereco;

-- Put-away records: enderecamento2 is written by the put-away, enderecamento is read by the
-- movement query (same columns).
CREATE TABLE enderecamento (
  id           INT AUTO_INCREMENT PRIMARY KEY,
  codprod      INT,
  descricao    VARCHAR(200) DEFAULT '',
  embalagem    VARCHAR(50) DEFAULT '',
  deposito     INT NULL,
  rua          INT,
  predio       INT,
  nivel        INT,
  apto         INT,
  qt           DOUBLE DEFAULT 0,
  numcoleta    BIGINT NULL,
  numsequencia BIGINT NULL,
  idendereco   INT NULL,
  endereco     VARCHAR(30) DEFAULT '',       -- DD.RRRR.PPPP.NN.AAAA or -1
  data         DATETIME NULL,
  codfilial    INT NULL,
  etiquetalog  VARCHAR(60) DEFAULT '',
  versao       VARCHAR(30) DEFAULT '',
  exibir       VARCHAR(1) DEFAULT 'E',
  nomemaquina  VARCHAR(100) DEFAULT '',
  ip           VARCHAR(64) DEFAULT ''
);
CREATE TABLE enderecamento2 LIKE enderecamento;

-- Received pallets waiting for put-away (entrada_ws2) and the older receiving table (entrada_ws).
-- No idendereco column here: the reprint query joins enderecamento2 and reads idendereco unqualified.
CREATE TABLE entrada_ws2 (
  id               INT AUTO_INCREMENT PRIMARY KEY,
  idcoleta         BIGINT,
  seqcoleta        BIGINT,
  codprod          INT,
  qt               DOUBLE DEFAULT 0,
  peso             DOUBLE DEFAULT 0,
  codoperador      INT DEFAULT 0,
  nomeoperador     VARCHAR(100) DEFAULT '',
  imprimir         VARCHAR(1) DEFAULT 'S',
  reimpressao      VARCHAR(1) DEFAULT 'N',
  processado       VARCHAR(10) DEFAULT 'N',   -- N, S, P, E, N.I 1 ...
  `local`          VARCHAR(100) DEFAULT '',
  dh_processamento DATETIME NULL,
  dh_reimpressao   DATETIME NULL
);
CREATE TABLE entrada_ws LIKE entrada_ws2;

-- Address movements.
CREATE TABLE movend (
  id          INT AUTO_INCREMENT PRIMARY KEY,
  deposito    INT DEFAULT 0,
  codprod     INT DEFAULT 0,
  rua         INT DEFAULT 0,
  predio      INT DEFAULT 0,
  nivel       INT DEFAULT 0,
  numero      INT DEFAULT 0,
  apto        INT DEFAULT 0,
  qt          DOUBLE DEFAULT 0,
  data        DATETIME NULL,
  codoper     VARCHAR(10) DEFAULT '',       -- EP, SS, ES, SA, SP, SI, EI ...
  nomeusuario VARCHAR(100) DEFAULT '',
  codendereco INT NULL,
  idendereco  INT NULL,
  hora        INT NULL,
  minuto      INT NULL,
  versao      VARCHAR(30) DEFAULT '',
  numtrans    BIGINT NULL,
  numtransent BIGINT NULL,
  numordem    BIGINT NULL,
  codoperador INT NULL,
  codfilial   INT NULL,
  etiquetalog VARCHAR(60) DEFAULT ''
);

-- Older movement table (FrmEntradaWMS and the unused GeraMovimentacao).
CREATE TABLE movimentacaoendereco (
  id          INT AUTO_INCREMENT PRIMARY KEY,
  numtrans    BIGINT NULL,
  data        DATETIME NULL,
  hora        INT NULL,
  minuto      INT NULL,
  codoper     VARCHAR(10) DEFAULT '',
  codprod     INT DEFAULT 0,
  qt          DOUBLE DEFAULT 0,
  deposito    INT NULL,
  rua         INT NULL,
  predio      INT NULL,
  nivel       INT NULL,
  apto        INT NULL,
  depositod   INT NULL,
  ruad        INT NULL,
  prediod     INT NULL,
  niveld      INT NULL,
  aptod       INT NULL,
  numordem    BIGINT NULL,
  nomeusuario VARCHAR(100) DEFAULT '',
  qtvoltar    DOUBLE DEFAULT 0
);

-- Stock adjustments (inventory close).
CREATE TABLE movimentacao (
  id          INT AUTO_INCREMENT PRIMARY KEY,
  dtmov       DATETIME NULL,
  codprod     INT DEFAULT 0,
  codoper     VARCHAR(10) DEFAULT '',
  qt          DOUBLE DEFAULT 0,
  status      VARCHAR(1) DEFAULT '',
  horalanc    INT NULL,
  minutolanc  INT NULL,
  rotinalanc  VARCHAR(100) DEFAULT '',
  equiplanc   VARCHAR(100) DEFAULT '',
  funclanc    INT NULL,
  numtransent BIGINT NULL,
  codfilial   INT NULL
);

-- Service orders (transfers, picking supply).
CREATE TABLE ordemservico (
  id               INT AUTO_INCREMENT PRIMARY KEY,
  codprod          INT DEFAULT 0,
  descricao        VARCHAR(200) DEFAULT '',
  qt               DOUBLE DEFAULT 0,
  deposito         INT NULL,
  rua              INT NULL,
  predio           INT NULL,
  nivel            INT NULL,
  apto             INT NULL,
  idendereco       INT NULL,
  depositod        INT NULL,
  ruad             INT NULL,
  prediod          INT NULL,
  niveld           INT NULL,
  aptod            INT NULL,
  idenderecod      INT NULL,
  tipo             VARCHAR(100) DEFAULT '',
  numtransacao     BIGINT NULL,
  numabastecimento BIGINT NULL,
  numordem         BIGINT NULL,
  data             DATETIME NULL,
  codfuncionario   INT NULL,
  prioridade       INT DEFAULT 1,
  embalagem        VARCHAR(50) DEFAULT '',
  codfilial        INT NULL
);

-- Quantities already sent out per collection / pre-purchase (Saida Passacao types 3 and 4).
CREATE TABLE saida_lote (
  id          INT AUTO_INCREMENT PRIMARY KEY,
  numcoleta   BIGINT,
  quantidade  DOUBLE DEFAULT 0,
  codfunc     VARCHAR(20) DEFAULT '',
  dh_registro DATETIME NULL,
  tipo        VARCHAR(5) DEFAULT ''
);

-- Picking supply items (Funcoes.SaidaPicking).
CREATE TABLE abastecimento_item (
  id           INT AUTO_INCREMENT PRIMARY KEY,
  codprod      INT DEFAULT 0,
  empresa      INT NULL,
  quantidade   DOUBLE DEFAULT 0,
  idendereco   INT NULL,
  data_lista   DATE NULL,
  dhregistro   DATETIME NULL,
  codfunc      INT NULL,
  numtransacao BIGINT NULL
);

-- Rotating inventory (opened through emidia.inventario, closed here) and its history.
CREATE TABLE inventario (
  id           INT AUTO_INCREMENT PRIMARY KEY,
  data         DATE NULL,
  area         VARCHAR(10) DEFAULT '',
  deposito     INT,
  rua          INT,
  predio       INT,
  nivel        INT,
  apto         INT,
  codprod      INT DEFAULT 0,
  qt           DOUBLE DEFAULT 0,
  contador     INT DEFAULT 1,                -- 1 count, 2 stored quantity
  lado         VARCHAR(5) DEFAULT '',        -- PAR / IMPAR
  status       VARCHAR(1) DEFAULT 'A',       -- A open, D typed, O closed
  tipoender    VARCHAR(5) DEFAULT '',
  datavalidade DATETIME NULL,
  codfilial    INT NULL,
  codendereco  INT NULL,
  codfunc      INT NULL,
  dhdigitacao  DATETIME NULL
);

CREATE TABLE historico_inventario (
  id                INT AUTO_INCREMENT PRIMARY KEY,
  data              DATE NULL,
  area              VARCHAR(10) DEFAULT '',
  deposito          INT,
  rua               INT,
  predio            INT,
  nivel             INT,
  apto              INT,
  codprod           INT DEFAULT 0,
  qt                DOUBLE DEFAULT 0,
  contador          INT NULL,
  lado              VARCHAR(5) DEFAULT '',
  status            VARCHAR(1) DEFAULT '',
  tipoender         VARCHAR(5) DEFAULT '',
  datavalidade      DATETIME NULL,
  codfunc           INT NULL,
  dhdigitacao       DATETIME NULL,
  codfuncfechamento INT DEFAULT 0,
  dh_registro       DATETIME NULL
);

-- Product logistic parameters read by the put-away (Funcoes.consulta_area).
CREATE TABLE dados_logisticos2 (
  codprod    INT,
  codfilial  INT,
  wmsarea    VARCHAR(10) DEFAULT '',
  wmsselecao VARCHAR(1) DEFAULT 'N'
);

-- Older product table (FrmEntradaWMS).
CREATE TABLE produtos (
  codigo            INT,
  descricao         VARCHAR(200) DEFAULT '',
  capacidadepicking DOUBLE NULL,
  qtdmin            DOUBLE NULL,
  qtdmax            DOUBLE NULL,
  tipopal           INT NULL,
  lastro            DOUBLE NULL,
  altura            DOUBLE NULL,
  total_caixas      DOUBLE NULL
);

-- Lookup tables (combos of Abertura de Endereco, inventory areas, label flag).
CREATE TABLE tipoarea (
  area             VARCHAR(10),
  descricao        VARCHAR(100) DEFAULT '',
  exibirnaetiqueta VARCHAR(1) DEFAULT 'E'
);
CREATE TABLE tipoarea2 (
  area      VARCHAR(10),
  descricao VARCHAR(100) DEFAULT ''
);
CREATE TABLE tipoarmazenagem (
  codigo    INT,
  descricao VARCHAR(100) DEFAULT ''
);
CREATE TABLE tipoestrutura (
  codigo    INT,
  descricao VARCHAR(100) DEFAULT ''
);
CREATE TABLE tipopal (
  codigo    INT,
  descricao VARCHAR(100) DEFAULT ''
);

-- Mobile operators. The screen lists codoperador and updates by id: codoperador is the same
-- number as id (generated), so both names reach the row.
CREATE TABLE usuario (
  id          INT AUTO_INCREMENT PRIMARY KEY,
  codoperador INT AS (id) VIRTUAL,
  matricula   VARCHAR(30) DEFAULT '',
  nome        VARCHAR(100) DEFAULT '',
  senha       VARCHAR(30) DEFAULT ''
);

-- Label and put-away logs.
CREATE TABLE log_etiqueta2 (
  id          INT AUTO_INCREMENT PRIMARY KEY,
  numcoleta   BIGINT NULL,
  seqcoleta   BIGINT NULL,
  dh_registro DATETIME NULL,
  etiqueta    MEDIUMTEXT,
  codprod     INT NULL,
  versao      VARCHAR(100) DEFAULT ''
);
CREATE TABLE log_enderecamento (
  id          INT AUTO_INCREMENT PRIMARY KEY,
  etiquetalog VARCHAR(100) DEFAULT '',
  dhregistro  DATETIME NULL,
  tipo        TEXT
);

-- Menu permissions: menu.formulario = the ToolStripMenuItem Name in FrmMenuPrincipal.Designer.vb.
CREATE TABLE menu (
  id         INT PRIMARY KEY,
  descricao  VARCHAR(100) NOT NULL,
  formulario VARCHAR(100) NOT NULL
);
CREATE TABLE menu_usuario (
  codusuario INT NOT NULL,
  idmenu     INT NOT NULL
);

INSERT INTO menu (id, descricao, formulario) VALUES
  ( 1, 'Admin',                                                'AdminToolStripMenuItem'),
  ( 2, 'Admin > Acesso Usuário',                               'AcessoUsuárioToolStripMenuItem'),
  ( 3, 'Admin > Usuário Mobile',                               'UsuárioMobileToolStripMenuItem'),
  ( 4, 'Dashboard',                                            'DashboardToolStripMenuItem'),
  ( 5, 'Dashboard > Painel',                                   'PainelToolStripMenuItem'),
  ( 6, 'W.M.S.',                                               'WMSToolStripMenuItem1'),
  ( 7, 'W.M.S. > Endereço',                                    'EndereçoToolStripMenuItem'),
  ( 8, 'W.M.S. > Endereço > Abertura de Endereço',             'AberturaDeEndereçoToolStripMenuItem'),
  ( 9, 'W.M.S. > Endereço > Manutenção Endereço',              'ManutençãoEndereçoToolStripMenuItem'),
  (10, 'W.M.S. > Endereço > Endereçamento',                    'EndereçamentoToolStripMenuItem'),
  (11, 'W.M.S. > Endereço > Dados Produto',                    'DadosProdutoToolStripMenuItem'),
  (12, 'W.M.S. > Impressão',                                   'ImpressãoToolStripMenuItem'),
  (13, 'W.M.S. > Impressão > Etiqueta Picking/Pulmão',         'EtiquetaPickingToolStripMenuItem'),
  (14, 'W.M.S. > Impressão > Etiqueta Pulmão',                 'EtiquetaPulmãoToolStripMenuItem'),
  (15, 'W.M.S. > Consultas',                                   'ConsultasToolStripMenuItem'),
  (16, 'W.M.S. > Consultas > Produtos',                        'ProdutosToolStripMenuItem'),
  (17, 'W.M.S. > Consultas > Movimentação',                    'MovimentaçãoToolStripMenuItem'),
  (18, 'W.M.S. > Saida Passação',                              'SaidaProcessadosToolStripMenuItem'),
  (19, 'W.M.S. > Inventário',                                  'InventárioToolStripMenuItem'),
  (20, 'W.M.S. > Inventário > Geral',                          'GeralToolStripMenuItem'),
  (21, 'W.M.S. > Inventário > Rotativo',                       'RotativoToolStripMenuItem'),
  (22, 'W.M.S. > Inventário > Rotativo > Abertura Contagem',   'AberturaContagemToolStripMenuItem'),
  (23, 'W.M.S. > Inventário > Rotativo > Imprimir',            'ImprimirToolStripMenuItem'),
  (24, 'W.M.S. > Inventário > Rotativo > Digitar Inventario',  'DigitarInventarioToolStripMenuItem'),
  (25, 'W.M.S. > Inventário > Rotativo > Situação Inventário', 'SituaçãoInventárioToolStripMenuItem'),
  (26, 'W.M.S. > Inventário > Rotativo > Fechar Inventário',   'FecharInventárioToolStripMenuItem'),
  (27, 'W.M.S. > Abastecer Picking',                           'AbastecerPickingToolStripMenuItem'),
  (28, 'W.M.S. > Parâmetros',                                  'ParâmetrosToolStripMenuItem'),
  (29, 'W.M.S. > Parâmetros > Produto',                        'ProdutoToolStripMenuItem'),
  (30, 'W.M.S. > Ordem Serviço',                               'OrdemServiçoToolStripMenuItem'),
  (31, 'W.M.S. > Ordem Serviço > Separação',                   'SeparaçãoToolStripMenuItem'),
  (32, 'Sair',                                                 'SairToolStripMenuItem'),
  (33, 'Lista de avisos > Atualizar Lista',                    'AtualizarListaToolStripMenuItem');

-- Sequences for nextval(): seq_transferencia (Saida Passacao, inventory close),
-- seq_abastecimento (Abastecer Picking, via Funcoes.retorna_transacao).
CREATE TABLE sequencia (
  nome  VARCHAR(100) PRIMARY KEY,
  valor BIGINT NOT NULL DEFAULT 0
);
INSERT INTO sequencia (nome, valor) VALUES
  ('seq_transferencia', 0),
  ('seq_abastecimento', 0);

-- The usual MySQL sequence function. Call it as `nextval`('x') or fentania.nextval('x')
-- (MariaDB reads a bare NEXTVAL( as its own sequence syntax). An unknown name starts at 1.
DELIMITER //
CREATE FUNCTION `nextval`(seq_name VARCHAR(100)) RETURNS BIGINT
  NOT DETERMINISTIC
  MODIFIES SQL DATA
BEGIN
  UPDATE sequencia SET valor = LAST_INSERT_ID(valor + 1) WHERE nome = seq_name;
  IF ROW_COUNT() = 0 THEN
    INSERT INTO sequencia (nome, valor) VALUES (seq_name, LAST_INSERT_ID(1))
      ON DUPLICATE KEY UPDATE valor = LAST_INSERT_ID(valor + 1);
  END IF;
  RETURN LAST_INSERT_ID();
END //
DELIMITER ;

-- =====================================================================================
-- ellenia: users, configuration, order and purchase data
-- =====================================================================================
USE ellenia;

-- id_sglinear <> 0 = linked user: password checked in <TipoBanco>.usuario.us_senha.
CREATE TABLE tbt_usuario (
  id          INT AUTO_INCREMENT PRIMARY KEY,
  nome        VARCHAR(100) DEFAULT '',
  empresa     INT DEFAULT 1,
  id_sglinear INT NOT NULL DEFAULT 0,
  senha       VARCHAR(50) DEFAULT '',
  utiliza_wms TINYINT DEFAULT 1,
  ativo       TINYINT DEFAULT 1
);

CREATE TABLE tbt_config (
  nome  VARCHAR(100),
  valor VARCHAR(255) DEFAULT ''
);
-- Label layout of the put-away (1 = Code128, 2 = QR code); the code's own default is 1.
INSERT INTO tbt_config (nome, valor) VALUES ('TIPO_LEITURA_ETQ_LOGISTICA', '1');

CREATE TABLE tbt_classificacao (
  id   INT AUTO_INCREMENT PRIMARY KEY,
  nome VARCHAR(100) DEFAULT ''
);

-- Received collections (label = collection number).
CREATE TABLE nl_coletaceasa (
  id          BIGINT AUTO_INCREMENT PRIMARY KEY,
  qtdrecebida DOUBLE DEFAULT 0,
  endereco    VARCHAR(30) DEFAULT '',
  es1_cod     INT,
  precompra   BIGINT NULL,
  estornowms  VARCHAR(1) DEFAULT 'N'
);

-- Pre-purchase items.
CREATE TABLE nl_cppedcompra (
  codprecomprai      BIGINT,
  id_produto         INT,
  id_empresa         INT,
  data               DATETIME NULL,
  id_compradorcompra INT NULL,
  devolucaowms       VARCHAR(1) DEFAULT 'N'
);

-- Product standards per company (area and storage type).
CREATE TABLE nl_pesopadrao (
  codigo             INT,
  empresa            INT,
  fentania_area      VARCHAR(10) DEFAULT '',
  wmsselecao         VARCHAR(1) DEFAULT 'N',
  wmstipoarmazenagem INT DEFAULT 1
);

-- Order items to separate (one row per order item).
CREATE TABLE nl_separacao1 (
  nunota   BIGINT,
  codemp   INT,
  codparc  INT,
  nomeparc VARCHAR(100) DEFAULT '',
  codprod  INT,
  qtdneg   DOUBLE DEFAULT 0,
  controle VARCHAR(20) DEFAULT '',
  dtneg    DATETIME NULL
);

-- =====================================================================================
-- sglinx (the TipoBanco schema): ERP products and users
-- =====================================================================================
USE sglinx;

CREATE TABLE es1p (
  es1_cod       INT,
  es1_desc      VARCHAR(200) DEFAULT '',
  es1_embalagem VARCHAR(50) DEFAULT ''
);

-- us_senha holds gf_Senha_Linear of the password (each character shifted by 71).
CREATE TABLE usuario (
  us_cod   INT,
  us_senha VARCHAR(100) DEFAULT '',
  ativo    TINYINT DEFAULT 1
);

-- =====================================================================================
-- comprasext: purchase orders and buyers
-- =====================================================================================
USE comprasext;

CREATE TABLE pedido (
  numero           BIGINT,
  id_classificacao INT DEFAULT 0
);

CREATE TABLE comprador (
  comprador_cod  INT,
  comprador_nome VARCHAR(100) DEFAULT '',
  eh_terceiro    TINYINT DEFAULT 0
);

-- =====================================================================================
-- emidia: the WMS data under its older name; each table is an updatable view of fentania's
-- =====================================================================================
USE emidia;

CREATE VIEW endereco   AS SELECT * FROM fentania.endereco;
CREATE VIEW inventario AS SELECT * FROM fentania.inventario;
CREATE VIEW saida_lote AS SELECT * FROM fentania.saida_lote;
CREATE VIEW tipoarea   AS SELECT * FROM fentania.tipoarea;

-- =====================================================================================
-- Application login
-- =====================================================================================
CREATE USER IF NOT EXISTS 'ellenia'@'localhost' IDENTIFIED BY 'ellenia';
CREATE USER IF NOT EXISTS 'ellenia'@'127.0.0.1' IDENTIFIED BY 'ellenia';
CREATE USER IF NOT EXISTS 'ellenia'@'%' IDENTIFIED BY 'ellenia';

GRANT ALL PRIVILEGES ON fentania.*   TO 'ellenia'@'localhost', 'ellenia'@'127.0.0.1', 'ellenia'@'%';
GRANT ALL PRIVILEGES ON ellenia.*    TO 'ellenia'@'localhost', 'ellenia'@'127.0.0.1', 'ellenia'@'%';
GRANT ALL PRIVILEGES ON sglinx.*     TO 'ellenia'@'localhost', 'ellenia'@'127.0.0.1', 'ellenia'@'%';
GRANT ALL PRIVILEGES ON comprasext.* TO 'ellenia'@'localhost', 'ellenia'@'127.0.0.1', 'ellenia'@'%';
GRANT ALL PRIVILEGES ON emidia.*     TO 'ellenia'@'localhost', 'ellenia'@'127.0.0.1', 'ellenia'@'%';
GRANT EXECUTE ON FUNCTION fentania.`nextval` TO 'ellenia'@'localhost', 'ellenia'@'127.0.0.1', 'ellenia'@'%';

FLUSH PRIVILEGES;
