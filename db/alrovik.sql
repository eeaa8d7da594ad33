-- Schema of the alrovik_sistema2 database: every table and column that the pages read or write.
-- Dates are kept as the text the pages make of them.
SET NAMES utf8mb4;

CREATE TABLE usuarios (
  rut VARCHAR(12) NOT NULL PRIMARY KEY,
  nombre VARCHAR(100),
  email VARCHAR(100),
  nom_usuario VARCHAR(50),
  contraseña VARCHAR(50) COLLATE utf8mb4_bin,
  asociar_profesional VARCHAR(100),
  grupo VARCHAR(30)
);

CREATE TABLE privilegios (
  grupo VARCHAR(30) NOT NULL PRIMARY KEY,
  inicio VARCHAR(2),
  pacientes VARCHAR(2),
  profesionales VARCHAR(2),
  horas VARCHAR(2),
  observaciones VARCHAR(2),
  seguridad VARCHAR(2),
  web VARCHAR(2)
);

CREATE TABLE bitacora (
  usuario VARCHAR(50),
  accion VARCHAR(200),
  dia VARCHAR(30),
  hora VARCHAR(30)
);

CREATE TABLE ciudad (nombre VARCHAR(60) NOT NULL PRIMARY KEY);
CREATE TABLE comuna (nombre VARCHAR(60) NOT NULL PRIMARY KEY);

CREATE TABLE pacientes (
  rut VARCHAR(12) NOT NULL PRIMARY KEY,
  nombre VARCHAR(60),
  apellido VARCHAR(60),
  f_nacim VARCHAR(30),
  prevision VARCHAR(30),
  movil VARCHAR(30),
  fijo VARCHAR(30),
  pers_contacto VARCHAR(100),
  email VARCHAR(100),
  direccion VARCHAR(150),
  comuna VARCHAR(60),
  ciudad VARCHAR(60),
  obs TEXT
);

CREATE TABLE paciente_antiguo (
  rut VARCHAR(12),
  nombre VARCHAR(60),
  apellido VARCHAR(60)
);

CREATE TABLE intervenciones (
  fecha VARCHAR(30),
  profesional VARCHAR(130),
  rut_paciente VARCHAR(12),
  nom_paciente VARCHAR(60),
  ficha TEXT
);

CREATE TABLE observaciones (
  estado VARCHAR(20),
  profesional VARCHAR(130),
  fecha VARCHAR(30),
  paciente VARCHAR(130),
  obs TEXT
);

CREATE TABLE profesionales (
  rut VARCHAR(12) NOT NULL PRIMARY KEY,
  nombre VARCHAR(60),
  apellido VARCHAR(60),
  direccion VARCHAR(150),
  ciudad VARCHAR(60),
  comuna VARCHAR(60),
  tel_fijo VARCHAR(30),
  tel_movil VARCHAR(30),
  email VARCHAR(100),
  consulta VARCHAR(100),
  obs TEXT
);

CREATE TABLE horario_disponible (
  fecha_disponible VARCHAR(30),
  profesional VARCHAR(130),
  ocho_treinta VARCHAR(10), nueve VARCHAR(10), nueve_treinta VARCHAR(10), diez VARCHAR(10),
  diez_treinta VARCHAR(10), once VARCHAR(10), once_treinta VARCHAR(10), doce VARCHAR(10),
  doce_treinta VARCHAR(10), una VARCHAR(10), una_treinta VARCHAR(10), dos VARCHAR(10),
  dos_treinta VARCHAR(10), tres VARCHAR(10), tres_treinta VARCHAR(10), cuatro VARCHAR(10),
  cuatro_treinta VARCHAR(10), cinco VARCHAR(10), cinco_treinta VARCHAR(10), seis VARCHAR(10),
  seis_treinta VARCHAR(10), siete VARCHAR(10), siete_treinta VARCHAR(10), ocho VARCHAR(10),
  veinte_treinta VARCHAR(10)
);

CREATE TABLE agendamiento (
  id_agendamiento INT NOT NULL PRIMARY KEY,
  profesional VARCHAR(130),
  rut_paciente VARCHAR(12),
  nom_paciente VARCHAR(60),
  apellidos VARCHAR(60),
  telefono VARCHAR(30),
  prevision VARCHAR(30),
  dia VARCHAR(30),
  hora VARCHAR(10),
  valor VARCHAR(20)
);

CREATE TABLE arriendo (
  profesional VARCHAR(130),
  dia VARCHAR(20),
  mes VARCHAR(20),
  cant_horas INT,
  modalidad VARCHAR(30)
);

CREATE TABLE comentarios_web (
  fecha VARCHAR(30),
  email VARCHAR(100),
  nombre VARCHAR(100),
  comentario TEXT
);

CREATE TABLE calendario_actividades (
  mes VARCHAR(20),
  año VARCHAR(4),
  detalle TEXT,
  titulo_archivo1 VARCHAR(100),
  archivo1 VARCHAR(200),
  titulo_archivo2 VARCHAR(100),
  archivo2 VARCHAR(200)
);

INSERT INTO privilegios VALUES
  ('Admin', 'Sí', 'Sí', 'Sí', 'Sí', 'Sí', 'Sí', 'Sí'),
  ('Profesional', 'Sí', 'Sí', 'No', 'Sí', 'Sí', 'No', 'No'),
  ('Secretaria', 'Sí', 'Sí', 'Sí', 'Sí', 'No', 'No', 'Sí');

INSERT INTO ciudad VALUES ('Concepción'), ('Santiago'), ('Valparaíso');
INSERT INTO comuna VALUES ('Providencia'), ('Talcahuano'), ('Viña del Mar');
