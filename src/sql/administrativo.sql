-- Administration database (setting "basedados", reached through conn_internet).
-- sys_atualizacao is created by the program itself (systabelas.sys_atualizacao).

CREATE TABLE IF NOT EXISTS tb_usuario (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  usuario VARCHAR(50) NOT NULL,
  senha VARCHAR(50) NOT NULL,
  nivel INT NOT NULL DEFAULT 0,
  responsavel VARCHAR(150) NULL,
  rg VARCHAR(20) NULL,
  cpf VARCHAR(14) NULL,
  sic BIT(1) NOT NULL DEFAULT b'0'
);

CREATE TABLE IF NOT EXISTS tb_login (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  usuario INT NOT NULL,
  nome_usuario VARCHAR(50) NOT NULL,
  machine_name VARCHAR(100) NULL,
  ip_address VARCHAR(50) NULL
);

-- FrmEmpresa's grid addresses columns by position: exercicio_corrente is column 12 and
-- brasao, hidden, column 19.
CREATE TABLE IF NOT EXISTS tb_empresa (
  codigo INT NOT NULL,
  novo_codigo VARCHAR(30) NULL,
  nome VARCHAR(150) NULL,
  endereco VARCHAR(200) NULL,
  numero VARCHAR(15) NULL,
  bairro VARCHAR(150) NULL,
  uf INT NULL,
  cidade INT NULL,
  cep VARCHAR(10) NULL,
  telefones VARCHAR(50) NULL,
  cnpj VARCHAR(14) NULL,
  inscricao VARCHAR(50) NULL,
  exercicio_corrente INT NOT NULL,
  prefeito VARCHAR(150) NULL,
  docto_prefeito VARCHAR(50) NULL,
  vice_prefeito VARCHAR(150) NULL,
  docto_vice VARCHAR(50) NULL,
  resp_setor VARCHAR(150) NULL,
  cargo_resp VARCHAR(150) NULL,
  brasao LONGBLOB NULL,
  complemento VARCHAR(150) NULL,
  resp_juridico VARCHAR(150) NULL,
  docto_juridico VARCHAR(50) NULL,
  resp_juridico1 VARCHAR(150) NULL,
  docto_juridico1 VARCHAR(50) NULL,
  email_sic VARCHAR(130) NULL,
  senha_mailsic VARCHAR(130) NULL,
  smtp VARCHAR(130) NULL,
  orgao INT NULL,
  email_port VARCHAR(10) NULL,
  email_ssl BIT(1) NULL,
  PRIMARY KEY (codigo, exercicio_corrente)
);

CREATE TABLE IF NOT EXISTS tb_chave (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  data_hora DATETIME NULL,
  chave VARCHAR(20) NULL,
  usuario INT NULL,
  cod_empresa INT NULL,
  data_liberada DATE NULL
);

CREATE TABLE IF NOT EXISTS tb_configuracao_web (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  nome VARCHAR(100) NOT NULL,
  descricao VARCHAR(255) NULL
);

CREATE TABLE IF NOT EXISTS temp_upload (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  descricao VARCHAR(255) NULL,
  tipo VARCHAR(10) NULL,
  exerc VARCHAR(50) NULL,
  exercicio VARCHAR(50) NULL,
  data DATE NULL,
  numero VARCHAR(20) NULL,
  link_arquivo VARCHAR(500) NULL,
  usuario INT NULL
);

CREATE TABLE IF NOT EXISTS tb_upload (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  usuario VARCHAR(50) NULL,
  tipo VARCHAR(10) NULL,
  link_arquivo VARCHAR(500) NULL
);

-- FrmEmpresa selects the state and city by their ids as text (CmbUf/CmbCidade.SelectedValue).
CREATE TABLE IF NOT EXISTS tb_estados (
  EstadoID VARCHAR(5) NOT NULL PRIMARY KEY,
  EstadoSigla CHAR(2) NOT NULL,
  EstadoNome VARCHAR(50) NOT NULL
);

CREATE TABLE IF NOT EXISTS tb_cidades (
  CidadeId VARCHAR(10) NOT NULL PRIMARY KEY,
  CidNome VARCHAR(100) NOT NULL,
  EstadoId VARCHAR(5) NOT NULL
);

INSERT IGNORE INTO tb_estados (EstadoID, EstadoSigla, EstadoNome) VALUES
(1, 'AC', 'Acre'), (2, 'AL', 'Alagoas'), (3, 'AP', 'Amapá'), (4, 'AM', 'Amazonas'),
(5, 'BA', 'Bahia'), (6, 'CE', 'Ceará'), (7, 'DF', 'Distrito Federal'), (8, 'ES', 'Espírito Santo'),
(9, 'GO', 'Goiás'), (10, 'MA', 'Maranhão'), (11, 'MT', 'Mato Grosso'), (12, 'MS', 'Mato Grosso do Sul'),
(13, 'MG', 'Minas Gerais'), (14, 'PA', 'Pará'), (15, 'PB', 'Paraíba'), (16, 'PR', 'Paraná'),
(17, 'PE', 'Pernambuco'), (18, 'PI', 'Piauí'), (19, 'RJ', 'Rio de Janeiro'), (20, 'RN', 'Rio Grande do Norte'),
(21, 'RS', 'Rio Grande do Sul'), (22, 'RO', 'Rondônia'), (23, 'RR', 'Roraima'), (24, 'SC', 'Santa Catarina'),
(25, 'SP', 'São Paulo'), (26, 'SE', 'Sergipe'), (27, 'TO', 'Tocantins');

INSERT IGNORE INTO tb_cidades (CidadeId, CidNome, EstadoId) VALUES
(1, 'Rio Branco', 1), (2, 'Maceió', 2), (3, 'Salvador', 5), (4, 'Fortaleza', 6), (5, 'Brasília', 7),
(6, 'Belo Horizonte', 13), (7, 'Uberlândia', 13), (8, 'Curitiba', 16), (9, 'Recife', 17),
(10, 'Rio de Janeiro', 19), (11, 'Porto Alegre', 21), (12, 'São Paulo', 25), (13, 'Campinas', 25);

-- The first administrator (nivel 10); FrmLogin refuses to start without one.
INSERT INTO tb_usuario (usuario, senha, nivel, responsavel, sic)
SELECT 'admin', 'admin', 10, 'Administrador', b'1' FROM DUAL
WHERE NOT EXISTS (SELECT 1 FROM tb_usuario WHERE nivel = 10);
