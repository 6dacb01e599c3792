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
CREATE TABLE IF NOT EXISTS familias (
  id INT NOT NULL,
  descripcion VARCHAR(100),
  description VARCHAR(100),
  grupo VARCHAR(5) DEFAULT '0',
  iva VARCHAR(5) DEFAULT '0',
  cobro_unico VARCHAR(1) DEFAULT '0',
  precio_c_iva VARCHAR(20) DEFAULT '0',
  precio_s_iva VARCHAR(20) DEFAULT '0',
  codigo VARCHAR(50),
  cod_barr_especial VARCHAR(50),
  pagina VARCHAR(10) DEFAULT '0',
  posicion VARCHAR(10) DEFAULT '0',
  filename VARCHAR(255),
  imagen LONGBLOB,
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;

CREATE TABLE IF NOT EXISTS grupo (
  ID INT NOT NULL AUTO_INCREMENT,
  descripcion VARCHAR(100),
  description VARCHAR(100),
  PRIMARY KEY (ID)
) DEFAULT CHARSET=utf8;

CREATE TABLE IF NOT EXISTS tipos_de_iva (
  ID INT NOT NULL,
  tipo VARCHAR(10),
  PRIMARY KEY (ID)
) DEFAULT CHARSET=utf8;

CREATE TABLE IF NOT EXISTS ofertas (
  ID INT NOT NULL AUTO_INCREMENT,
  art VARCHAR(100),
  ID_art VARCHAR(20),
  fecha_desde DATE,
  fecha_hasta DATE,
  precio_oferta VARCHAR(20) DEFAULT '0',
  precio_oferta_C VARCHAR(20) DEFAULT '0',
  PRIMARY KEY (ID)
) DEFAULT CHARSET=utf8;

CREATE TABLE IF NOT EXISTS ingredientes (
  id INT NOT NULL,
  codigo VARCHAR(50),
  descripcion VARCHAR(100),
  iva VARCHAR(5) DEFAULT '0',
  ps1 VARCHAR(20) DEFAULT '0', ps2 VARCHAR(20) DEFAULT '0', ps3 VARCHAR(20) DEFAULT '0',
  ps4 VARCHAR(20) DEFAULT '0', ps5 VARCHAR(20) DEFAULT '0', ps6 VARCHAR(20) DEFAULT '0',
  ps7 VARCHAR(20) DEFAULT '0', ps8 VARCHAR(20) DEFAULT '0', ps9 VARCHAR(20) DEFAULT '0',
  pc1 VARCHAR(20) DEFAULT '0', pc2 VARCHAR(20) DEFAULT '0', pc3 VARCHAR(20) DEFAULT '0',
  pc4 VARCHAR(20) DEFAULT '0', pc5 VARCHAR(20) DEFAULT '0', pc6 VARCHAR(20) DEFAULT '0',
  pc7 VARCHAR(20) DEFAULT '0', pc8 VARCHAR(20) DEFAULT '0', pc9 VARCHAR(20) DEFAULT '0',
  stock DOUBLE DEFAULT 0, stock2 DOUBLE DEFAULT 0, stock3 DOUBLE DEFAULT 0,
  stock4 DOUBLE DEFAULT 0, stock5 DOUBLE DEFAULT 0, stock6 DOUBLE DEFAULT 0,
  stock7 DOUBLE DEFAULT 0, stock8 DOUBLE DEFAULT 0, stock9 DOUBLE DEFAULT 0,
  stock_minimo DOUBLE DEFAULT 0, stock_minimo2 DOUBLE DEFAULT 0, stock_minimo3 DOUBLE DEFAULT 0,
  stock_minimo4 DOUBLE DEFAULT 0, stock_minimo5 DOUBLE DEFAULT 0, stock_minimo6 DOUBLE DEFAULT 0,
  stock_minimo7 DOUBLE DEFAULT 0, stock_minimo8 DOUBLE DEFAULT 0, stock_minimo9 DOUBLE DEFAULT 0,
  avisar VARCHAR(1) DEFAULT '0',
  filename VARCHAR(255),
  imagen LONGBLOB,
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;

CREATE TABLE IF NOT EXISTS ingredientes_platos (
  id INT NOT NULL AUTO_INCREMENT,
  id_plato VARCHAR(20),
  id_ingrediente VARCHAR(20),
  ingrediente VARCHAR(100),
  cantidad VARCHAR(20) DEFAULT '1',
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;

CREATE TABLE IF NOT EXISTS lista_impresion (
  id INT NOT NULL AUTO_INCREMENT,
  id_art VARCHAR(20),
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;

INSERT IGNORE INTO tipos_de_iva (ID, tipo) VALUES (1, '21'), (2, '10'), (3, '4'), (4, '0');
-- DATOS DE MUESTRA
INSERT IGNORE INTO grupo (ID, descripcion, description) VALUES (1, 'Bebidas', 'Drinks'), (2, 'Comidas', 'Food');
INSERT IGNORE INTO familias (id, descripcion, description, grupo, iva) VALUES (1, 'Refrescos', 'Soft drinks', '1', '1'), (2, 'Bocadillos', 'Sandwiches', '2', '1');
-- == Fin parte 2 ==

-- == Parte 3: clientes y fidelizacion ==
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
