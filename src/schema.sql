-- The launcher's database: the tables and columns that its SQL reads and writes, and the three
-- accounts that its connection strings name, exactly as they stand.
CREATE DATABASE IF NOT EXISTS Jalmevo;
USE Jalmevo;

CREATE TABLE IF NOT EXISTS versao (
  versao INT NOT NULL,
  versaoreg VARCHAR(50)
);
INSERT INTO versao (versao, versaoreg) SELECT 16, '0.9.11' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM versao);

CREATE TABLE IF NOT EXISTS users (
  cod INT AUTO_INCREMENT PRIMARY KEY,
  nome VARCHAR(100),
  estado VARCHAR(50),
  email VARCHAR(100),
  username VARCHAR(50),
  password VARCHAR(50),
  datacadastro DATETIME,
  expira DATETIME,
  lastlogin DATETIME,
  gold VARCHAR(3) NOT NULL DEFAULT 'nao',
  vip VARCHAR(3) NOT NULL DEFAULT 'nao',
  servidorpadrao VARCHAR(50),
  emailverificado VARCHAR(3)
);

CREATE TABLE IF NOT EXISTS online (
  cod INT AUTO_INCREMENT PRIMARY KEY,
  coduser INT,
  usuario VARCHAR(50),
  servidor VARCHAR(50),
  horalogin DATETIME,
  ultatividade DATETIME,
  ip VARCHAR(45)
);

CREATE TABLE IF NOT EXISTS servidores (
  nome VARCHAR(50),
  online INT NOT NULL DEFAULT 0,
  ip VARCHAR(45),
  dns VARCHAR(100),
  gold VARCHAR(3) NOT NULL DEFAULT 'nao',
  ping INT NOT NULL DEFAULT 0
);

CREATE USER IF NOT EXISTS 'dbuser'@'%' IDENTIFIED BY 'YOUR_DB_PASSWORD';
CREATE USER IF NOT EXISTS 'DB_USER_PLACEHOLDER'@'%' IDENTIFIED BY 'DB_PASSWORD_PLACEHOLDER';
CREATE USER IF NOT EXISTS '<DB_USER>'@'%' IDENTIFIED BY '<DB_PASSWORD>';
GRANT SELECT, INSERT, UPDATE, DELETE ON Jalmevo.* TO 'dbuser'@'%', 'DB_USER_PLACEHOLDER'@'%', '<DB_USER>'@'%';
