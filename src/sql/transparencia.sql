-- The public site's database (setting "base", reached through conn).

CREATE TABLE IF NOT EXISTS tb_empresa (
  codigo INT NOT NULL PRIMARY KEY,
  cpfcnpj VARCHAR(20) NULL,
  razaosocial VARCHAR(255) NULL,
  endereco VARCHAR(255) NULL,
  numero VARCHAR(10) NULL,
  bairro VARCHAR(100) NULL,
  cep VARCHAR(10) NULL,
  cidade VARCHAR(150) NULL,
  estado VARCHAR(2) NULL,
  telefone VARCHAR(20) NULL,
  datacancelamento DATE NULL,
  inscricaoestadual VARCHAR(20) NULL,
  brasao LONGBLOB NULL,
  email VARCHAR(150) NULL,
  contato VARCHAR(255) NULL,
  site VARCHAR(255) NULL,
  atendimentoDia VARCHAR(150) NULL,
  atendimentoHorario VARCHAR(150) NULL,
  sic_endereco VARCHAR(255) NULL,
  sic_setor VARCHAR(200) NULL,
  sic_telefone VARCHAR(30) NULL,
  sic_horario_funcionamento VARCHAR(150) NULL,
  sic_prazo_medio_atendimento INT NULL
);

CREATE TABLE IF NOT EXISTS tb_mail (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  destinatario VARCHAR(100) NULL
);

CREATE TABLE IF NOT EXISTS menus (
  ID INT NOT NULL PRIMARY KEY,
  Name VARCHAR(100) NOT NULL,
  Link VARCHAR(500) NULL,
  Controller VARCHAR(50) NULL,
  Action VARCHAR(50) NULL
);

CREATE TABLE IF NOT EXISTS submenus (
  ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  IDMenu INT NOT NULL,
  Texto VARCHAR(150) NOT NULL,
  Filtro VARCHAR(50) NOT NULL,
  Descricao VARCHAR(255) NULL
);

CREATE TABLE IF NOT EXISTS filtros (
  ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  Filtro VARCHAR(50) NOT NULL,
  Exercicio BIT(1) NULL,
  ExercicioInicial BIT(1) NULL,
  ExercicioFinal BIT(1) NULL,
  Data BIT(1) NULL,
  DataInicial BIT(1) NULL,
  DataFinal BIT(1) NULL,
  Mes BIT(1) NULL,
  Numero BIT(1) NULL,
  Descricao BIT(1) NULL
);

CREATE TABLE IF NOT EXISTS tb_informacoes (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  data_hora_enviado DATETIME NULL,
  ip_host VARCHAR(50) NULL,
  assunto VARCHAR(255) NULL,
  nome VARCHAR(150) NULL,
  email VARCHAR(150) NULL,
  cidade VARCHAR(100) NULL,
  uf VARCHAR(2) NULL,
  telefones VARCHAR(100) NULL,
  duvidas TEXT NULL,
  endereco VARCHAR(255) NULL,
  tiporesposta VARCHAR(20) NULL,
  respondido CHAR(1) NULL,
  data_resposta DATETIME NULL,
  resposta LONGTEXT NULL
);

CREATE TABLE IF NOT EXISTS tb_planejamento_orc (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  tipo VARCHAR(10) NOT NULL,
  exercicio INT NULL,
  exercicio1 INT NULL,
  descricao VARCHAR(255) NULL,
  link_arquivo VARCHAR(500) NULL
);

CREATE TABLE IF NOT EXISTS tb_execucao_orc (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  tipo VARCHAR(10) NOT NULL,
  exercicio INT NULL,
  mes INT NULL,
  descricao VARCHAR(255) NULL,
  link_arquivo VARCHAR(500) NULL
);

CREATE TABLE IF NOT EXISTS tb_atos_oficiais (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  tipo VARCHAR(10) NOT NULL,
  exercicio INT NULL,
  data DATE NULL,
  numero INT NULL,
  descricao VARCHAR(255) NULL,
  link_arquivo VARCHAR(500) NULL
);

CREATE TABLE IF NOT EXISTS tb_pessoal (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  tipo VARCHAR(10) NOT NULL,
  exercicio INT NULL,
  mes INT NULL,
  descricao VARCHAR(255) NULL,
  link_arquivo VARCHAR(500) NULL
);

CREATE TABLE IF NOT EXISTS tb_arquivos (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  tipo VARCHAR(50) NOT NULL,
  descricao LONGTEXT NULL,
  link_arquivo VARCHAR(500) NULL,
  exercicio INT NULL,
  exercicio_inicial INT NULL,
  exercicio_final INT NULL,
  data DATETIME NULL,
  data_inicial DATETIME NULL,
  data_final DATETIME NULL,
  mes INT NULL,
  numero VARCHAR(20) NULL,
  tipo_informacao INT NULL,
  codigo_arquivo INT NULL
);

CREATE TABLE IF NOT EXISTS tb_tipo_informacao (
  id INT NOT NULL PRIMARY KEY,
  descricao VARCHAR(100) NOT NULL
);

CREATE TABLE IF NOT EXISTS tb_upload_informacao (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  tipo_informacao INT NULL,
  tipo_divulgacao INT NULL,
  exercicio_inicial INT NULL,
  exercicio_final INT NULL,
  data_inicial DATE NULL,
  data_final DATE NULL,
  descricao VARCHAR(255) NULL,
  detalhe_adicional TEXT NULL,
  link_arquivo VARCHAR(500) NULL
);

INSERT IGNORE INTO menus (ID, Name, Link, Controller, Action) VALUES
(1, 'Planejamento Orçamentário', '', 'B1', 'Index'),
(2, 'Execução Orçamentária', '', 'E1', 'Index'),
(3, 'Prestação de Contas', '', 'F1', 'Index'),
(4, 'Responsabilidade Fiscal', '', 'D1', 'Index'),
(5, 'Parecer Prévio do Tribunal de Contas', '', 'C1', 'Index'),
(6, 'Atos Oficiais', '', 'A1', 'Index'),
(7, 'Gestão Pessoal', '', 'G1', 'Index'),
(8, 'Licitações e Contratos', '', 'I1', 'Index'),
(9, 'Acesso à Informação', '', 'Sic', 'Index'),
(13, 'Diversos', '', 'J1', 'Index');

INSERT IGNORE INTO tb_tipo_informacao (id, descricao) VALUES
(1, 'Contratos'), (2, 'Licitações'), (3, 'Editais');
