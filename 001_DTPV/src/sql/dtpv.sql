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
CREATE TABLE IF NOT EXISTS clientes (
  id INT NOT NULL,
  nombre VARCHAR(100) NOT NULL DEFAULT '',
  apellidos VARCHAR(150) NOT NULL DEFAULT '',
  telefono VARCHAR(50) NOT NULL DEFAULT '',
  email VARCHAR(150) NOT NULL DEFAULT '',
  direccion VARCHAR(250) NOT NULL DEFAULT '',
  pais VARCHAR(10) NOT NULL DEFAULT '0000',
  provincia VARCHAR(10) NOT NULL DEFAULT '0000',
  forma_de_pago VARCHAR(10) NOT NULL DEFAULT '0000',
  fechaalta DATE,
  tipo_cliente INT NOT NULL DEFAULT 0,
  dni VARCHAR(30) NOT NULL DEFAULT '',
  N_Tarjeta VARCHAR(50) NOT NULL DEFAULT '',
  password VARCHAR(50) NOT NULL DEFAULT '',
  UserFIR TEXT,
  imagen LONGBLOB,
  filename VARCHAR(250) NOT NULL DEFAULT '---',
  FECHA_NACIMIENTO VARCHAR(10) NOT NULL DEFAULT '01/01/1900',
  activo VARCHAR(1) NOT NULL DEFAULT '1',
  saldo DOUBLE NOT NULL DEFAULT 0,
  saldo_regalo DOUBLE NOT NULL DEFAULT 0,
  puntos DOUBLE NOT NULL DEFAULT 0,
  datos_adicionales BLOB,
  N_CUENTA VARCHAR(50) NOT NULL DEFAULT '',
  tarifa_defecto INT NOT NULL DEFAULT 0,
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;

CREATE TABLE IF NOT EXISTS tipo_cliente (
  id INT NOT NULL,
  descripcion VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;

CREATE TABLE IF NOT EXISTS canjeos (
  id INT NOT NULL AUTO_INCREMENT,
  id_cliente INT NOT NULL,
  id_articulo INT NOT NULL,
  descripcion VARCHAR(150) NOT NULL DEFAULT '',
  cantidad INT NOT NULL DEFAULT 1,
  puntos DOUBLE NOT NULL DEFAULT 0,
  fecha DATETIME,
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;

CREATE TABLE IF NOT EXISTS recargas (
  id INT NOT NULL AUTO_INCREMENT,
  id_cliente INT NOT NULL,
  cliente VARCHAR(250) NOT NULL DEFAULT '',
  id_usuario VARCHAR(20) NOT NULL DEFAULT '',
  usuario VARCHAR(100) NOT NULL DEFAULT '',
  importe DOUBLE NOT NULL DEFAULT 0,
  regalo DOUBLE NOT NULL DEFAULT 0,
  tpv VARCHAR(20) NOT NULL DEFAULT '',
  local VARCHAR(20) NOT NULL DEFAULT '',
  fecha DATETIME,
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;

CREATE TABLE IF NOT EXISTS CONF_rec_Grat (
  ID INT NOT NULL,
  en_uso VARCHAR(1) NOT NULL DEFAULT '0',
  h_desde VARCHAR(5) NOT NULL DEFAULT '00:00',
  h_hasta VARCHAR(5) NOT NULL DEFAULT '23:59',
  cada_x_euros DOUBLE NOT NULL DEFAULT 0,
  imp_rec_grat DOUBLE NOT NULL DEFAULT 0,
  PRIMARY KEY (ID)
) DEFAULT CHARSET=utf8;
INSERT IGNORE INTO CONF_rec_Grat (ID) VALUES (1),(2),(3),(4),(5),(6),(7);

CREATE TABLE IF NOT EXISTS asistencias (
  id INT NOT NULL AUTO_INCREMENT,
  id_cliente INT NOT NULL,
  fecha DATE,
  hora VARCHAR(8) NOT NULL DEFAULT '',
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;

CREATE TABLE IF NOT EXISTS disenos_tarjeta (
  id INT NOT NULL AUTO_INCREMENT,
  nombre VARCHAR(100) NOT NULL DEFAULT '',
  datos TEXT,
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;

-- prestada de parte 1: ARTICULOS_PUNTOS
CREATE TABLE IF NOT EXISTS ARTICULOS_PUNTOS (
  ID INT NOT NULL,
  DESCRIPCION VARCHAR(150) NOT NULL DEFAULT '',
  REFERENCIA VARCHAR(50) NOT NULL DEFAULT '',
  COSTE_PUNTOS INT NOT NULL DEFAULT 0,
  PRIMARY KEY (ID)
) DEFAULT CHARSET=utf8;
-- fin prestada

-- DATOS DE MUESTRA
INSERT IGNORE INTO tipo_cliente (id, descripcion) VALUES (0, 'General'), (1, 'Socio');
INSERT IGNORE INTO clientes (id, nombre, apellidos, telefono, email, fechaalta, N_Tarjeta, saldo, puntos) VALUES (1, 'Ana', 'Ruiz', '600000001', 'ana@example.com', '2024-01-10', '1001', 20, 150), (2, 'Luis', 'Gil', '600000002', 'luis@example.com', '2024-02-11', '1002', 5, 40);
-- == Fin parte 3 ==

-- == Parte 4: pedidos, albaranes, facturas y tickets de clientes ==
-- == Fin parte 4 ==

-- == Parte 5: proveedores ==
-- == Fin parte 5 ==

-- == Parte 6: configuracion y administracion ==
-- == Fin parte 6 ==

-- == Parte 7: pantalla de venta ==
-- == Fin parte 7 ==

-- == Parte 8: restaurante ==
-- == Fin parte 8 ==
