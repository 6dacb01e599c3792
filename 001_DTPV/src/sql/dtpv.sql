-- Schema of the D-TPV database. CrearBD ("Crear Base de Datos") and the start scripts run it.
-- One statement per ";" at the end of a line. Statements after a line "-- DATOS DE MUESTRA" in a
-- section are sample data, skipped when CrearBD's "No incluir datos de muestra" is checked.
-- One section per part of the program.

-- == Parte 0: inicio, conexion, notificaciones ==
CREATE TABLE IF NOT EXISTS configuracion (
  id VARCHAR(100) NOT NULL,
  valor TEXT,
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;

CREATE TABLE IF NOT EXISTS notificaciones (
  id INT NOT NULL AUTO_INCREMENT,
  fecha DATETIME,
  texto TEXT,
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;
-- == Fin parte 0 ==

-- == Dialogos comunes ==
-- == Fin dialogos comunes ==

-- == Parte 1: articulos y stock ==
-- == Fin parte 1 ==

-- == Parte 2: familias, IVA, ofertas, etiquetas, cocina ==
-- == Fin parte 2 ==

-- == Parte 3: clientes y fidelizacion ==
-- == Fin parte 3 ==

-- == Parte 4: pedidos, albaranes, facturas y tickets de clientes ==
-- == Fin parte 4 ==

-- == Parte 5: proveedores ==
-- == Fin parte 5 ==

-- == Parte 6: configuracion y administracion ==
CREATE TABLE IF NOT EXISTS empresa (
  id INT NOT NULL,
  empresa VARCHAR(200) DEFAULT '',
  nif VARCHAR(50) DEFAULT '',
  direccion VARCHAR(250) DEFAULT '',
  telefono VARCHAR(50) DEFAULT '',
  file_name VARCHAR(250) DEFAULT '',
  file LONGBLOB,
  email VARCHAR(150) DEFAULT '',
  ciudad VARCHAR(150) DEFAULT '',
  n_cuenta VARCHAR(100) DEFAULT '',
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;

INSERT IGNORE INTO empresa (id) VALUES (1);

CREATE TABLE IF NOT EXISTS tpv (
  id INT NOT NULL,
  n_local VARCHAR(10) DEFAULT '',
  descripcion VARCHAR(200) DEFAULT '',
  tarifa VARCHAR(10) DEFAULT '1',
  familia VARCHAR(10) DEFAULT '',
  dto_vip VARCHAR(10) DEFAULT '0',
  eur_punto VARCHAR(10) DEFAULT '0',
  serv_bolsa VARCHAR(1) DEFAULT '0',
  usa_bolsa VARCHAR(1) DEFAULT '0',
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;

CREATE TABLE IF NOT EXISTS divisas (
  id INT NOT NULL AUTO_INCREMENT,
  descripcion VARCHAR(100) DEFAULT '',
  simbolo VARCHAR(10) DEFAULT '',
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;

CREATE TABLE IF NOT EXISTS excepciones (
  id INT NOT NULL AUTO_INCREMENT,
  fecha DATE,
  tpv VARCHAR(10) DEFAULT '',
  Tramo_Horario VARCHAR(20) DEFAULT '0',
  Tarifa VARCHAR(10) DEFAULT '0',
  familia VARCHAR(10) DEFAULT '0',
  dto VARCHAR(10) DEFAULT '0',
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;

CREATE TABLE IF NOT EXISTS reservas (
  id INT NOT NULL AUTO_INCREMENT,
  local VARCHAR(10) DEFAULT '',
  cod_cliente VARCHAR(20) DEFAULT '',
  nombre_cliente VARCHAR(150) DEFAULT '',
  apellidos_cliente VARCHAR(150) DEFAULT '',
  telefono_cliente VARCHAR(50) DEFAULT '',
  comedor VARCHAR(10) DEFAULT '',
  mesa VARCHAR(10) DEFAULT '',
  comensales VARCHAR(10) DEFAULT '',
  fecha DATE,
  hora VARCHAR(10) DEFAULT '',
  comentarios TEXT,
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;

-- prestada de dialogos comunes: locales
CREATE TABLE IF NOT EXISTS locales (
  id INT NOT NULL AUTO_INCREMENT,
  descripcion VARCHAR(200) DEFAULT '',
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;
-- fin prestada

-- prestada de dialogos comunes: paises
CREATE TABLE IF NOT EXISTS paises (
  id INT NOT NULL AUTO_INCREMENT,
  descripcion VARCHAR(150) DEFAULT '',
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;
-- fin prestada

-- prestada de dialogos comunes: provincias
CREATE TABLE IF NOT EXISTS provincias (
  id INT NOT NULL AUTO_INCREMENT,
  descripcion VARCHAR(150) DEFAULT '',
  cod_pais VARCHAR(10) DEFAULT '',
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;
-- fin prestada

-- prestada de dialogos comunes: formas_de_pago
CREATE TABLE IF NOT EXISTS formas_de_pago (
  id INT NOT NULL AUTO_INCREMENT,
  descripcion VARCHAR(150) DEFAULT '',
  tipo_de_aplazamiento VARCHAR(10) DEFAULT '',
  recibos_por_defecto VARCHAR(10) DEFAULT '',
  dias_aplazados VARCHAR(10) DEFAULT '0',
  plazos VARCHAR(10) DEFAULT '0',
  importe_Aplazado VARCHAR(20) DEFAULT '0',
  pagado_al_vencimiento VARCHAR(10) DEFAULT '0',
  pago_metalico VARCHAR(10) DEFAULT '0',
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;
-- fin prestada

-- prestada de parte 2: familias
CREATE TABLE IF NOT EXISTS familias (
  id INT NOT NULL AUTO_INCREMENT,
  Cod_Barr_especial VARCHAR(50) DEFAULT '',
  grupo VARCHAR(10) DEFAULT '',
  cobro_unico VARCHAR(10) DEFAULT '0',
  precio_c_IVA VARCHAR(20) DEFAULT '0',
  precio_s_IVA VARCHAR(20) DEFAULT '0',
  codigo VARCHAR(20) DEFAULT '',
  descripcion VARCHAR(200) DEFAULT '',
  pagina VARCHAR(10) DEFAULT '',
  posicion VARCHAR(10) DEFAULT '',
  filename VARCHAR(250) DEFAULT '',
  imagen LONGBLOB,
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;
-- fin prestada

-- DATOS DE MUESTRA
INSERT IGNORE INTO divisas (id, descripcion, simbolo) VALUES (1, 'Euro', '€'), (2, 'Dolar', '$');
INSERT IGNORE INTO paises (id, descripcion) VALUES (1, 'España'), (2, 'Francia');
INSERT IGNORE INTO locales (id, descripcion) VALUES (1, 'Tienda Centro');
-- == Fin parte 6 ==

-- == Parte 7: pantalla de venta ==
-- == Fin parte 7 ==

-- == Parte 8: restaurante ==
-- == Fin parte 8 ==
