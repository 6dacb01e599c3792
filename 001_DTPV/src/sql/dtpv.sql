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
-- articulos: the article file. Read by name everywhere (SELECT * ... reader("col")); the
-- columns from descripcion_Alta to filename are the ones COPIA_SEGURIDAD copies, then the
-- image and what the article screens keep (reference, supplier and purchase prices psp/pcp,
-- dishes' minute pricing, lots, promotions, stock). iva is the VAT type's index in the lists.
CREATE TABLE IF NOT EXISTS articulos (
  id INT NOT NULL AUTO_INCREMENT,
  descripcion_Alta VARCHAR(255) NOT NULL DEFAULT '',
  Fabricante VARCHAR(255) NOT NULL DEFAULT '',
  unidad_medida VARCHAR(255) NOT NULL DEFAULT '',
  unidades_o_medida VARCHAR(255) NOT NULL DEFAULT '',
  codigo_de_barras VARCHAR(50) NOT NULL DEFAULT '',
  codigo VARCHAR(50) NOT NULL DEFAULT '',
  descripcion VARCHAR(255) NOT NULL DEFAULT '',
  pagina INT NOT NULL DEFAULT 0,
  posicion INT NOT NULL DEFAULT 0,
  familia INT NOT NULL DEFAULT 0,
  pagina2 INT NOT NULL DEFAULT 0,
  posicion2 INT NOT NULL DEFAULT 0,
  familia2 INT NOT NULL DEFAULT 0,
  pagina3 INT NOT NULL DEFAULT 0,
  posicion3 INT NOT NULL DEFAULT 0,
  familia3 INT NOT NULL DEFAULT 0,
  pagina4 INT NOT NULL DEFAULT 0,
  posicion4 INT NOT NULL DEFAULT 0,
  familia4 INT NOT NULL DEFAULT 0,
  pagina5 INT NOT NULL DEFAULT 0,
  posicion5 INT NOT NULL DEFAULT 0,
  familia5 INT NOT NULL DEFAULT 0,
  pagina6 INT NOT NULL DEFAULT 0,
  posicion6 INT NOT NULL DEFAULT 0,
  familia6 INT NOT NULL DEFAULT 0,
  pagina7 INT NOT NULL DEFAULT 0,
  posicion7 INT NOT NULL DEFAULT 0,
  familia7 INT NOT NULL DEFAULT 0,
  pagina8 INT NOT NULL DEFAULT 0,
  posicion8 INT NOT NULL DEFAULT 0,
  familia8 INT NOT NULL DEFAULT 0,
  pagina9 INT NOT NULL DEFAULT 0,
  posicion9 INT NOT NULL DEFAULT 0,
  familia9 INT NOT NULL DEFAULT 0,
  pagina10 INT NOT NULL DEFAULT 0,
  posicion10 INT NOT NULL DEFAULT 0,
  familia10 INT NOT NULL DEFAULT 0,
  ps1 DOUBLE NOT NULL DEFAULT 0,
  ps2 DOUBLE NOT NULL DEFAULT 0,
  ps3 DOUBLE NOT NULL DEFAULT 0,
  ps4 DOUBLE NOT NULL DEFAULT 0,
  ps5 DOUBLE NOT NULL DEFAULT 0,
  ps6 DOUBLE NOT NULL DEFAULT 0,
  ps7 DOUBLE NOT NULL DEFAULT 0,
  ps8 DOUBLE NOT NULL DEFAULT 0,
  ps9 DOUBLE NOT NULL DEFAULT 0,
  pc1 DOUBLE NOT NULL DEFAULT 0,
  pc2 DOUBLE NOT NULL DEFAULT 0,
  pc3 DOUBLE NOT NULL DEFAULT 0,
  pc4 DOUBLE NOT NULL DEFAULT 0,
  pc5 DOUBLE NOT NULL DEFAULT 0,
  pc6 DOUBLE NOT NULL DEFAULT 0,
  pc7 DOUBLE NOT NULL DEFAULT 0,
  pc8 DOUBLE NOT NULL DEFAULT 0,
  pc9 DOUBLE NOT NULL DEFAULT 0,
  ingpos1 INT NOT NULL DEFAULT 0,
  ingpos2 INT NOT NULL DEFAULT 0,
  ingpos3 INT NOT NULL DEFAULT 0,
  ingpos4 INT NOT NULL DEFAULT 0,
  ingpos5 INT NOT NULL DEFAULT 0,
  ingpos6 INT NOT NULL DEFAULT 0,
  ingpos7 INT NOT NULL DEFAULT 0,
  ingpos8 INT NOT NULL DEFAULT 0,
  ingpos9 INT NOT NULL DEFAULT 0,
  ingpos10 INT NOT NULL DEFAULT 0,
  ingpos11 INT NOT NULL DEFAULT 0,
  ingpos12 INT NOT NULL DEFAULT 0,
  ingpos13 INT NOT NULL DEFAULT 0,
  ingpos14 INT NOT NULL DEFAULT 0,
  ingpos15 INT NOT NULL DEFAULT 0,
  ingpos16 INT NOT NULL DEFAULT 0,
  ingpos17 INT NOT NULL DEFAULT 0,
  ingcant1 DOUBLE NOT NULL DEFAULT 0,
  ingcant2 DOUBLE NOT NULL DEFAULT 0,
  ingcant3 DOUBLE NOT NULL DEFAULT 0,
  ingcant4 DOUBLE NOT NULL DEFAULT 0,
  ingcant5 DOUBLE NOT NULL DEFAULT 0,
  ingcant6 DOUBLE NOT NULL DEFAULT 0,
  ingcant7 DOUBLE NOT NULL DEFAULT 0,
  ingcant8 DOUBLE NOT NULL DEFAULT 0,
  ingcant9 DOUBLE NOT NULL DEFAULT 0,
  ingcant10 DOUBLE NOT NULL DEFAULT 0,
  ingcant11 DOUBLE NOT NULL DEFAULT 0,
  ingcant12 DOUBLE NOT NULL DEFAULT 0,
  ingcant13 DOUBLE NOT NULL DEFAULT 0,
  ingcant14 DOUBLE NOT NULL DEFAULT 0,
  ingcant15 DOUBLE NOT NULL DEFAULT 0,
  ingcant16 DOUBLE NOT NULL DEFAULT 0,
  ingcant17 DOUBLE NOT NULL DEFAULT 0,
  combinable VARCHAR(5) NOT NULL DEFAULT '0',
  tps1 DOUBLE NOT NULL DEFAULT 0,
  tps2 DOUBLE NOT NULL DEFAULT 0,
  tps3 DOUBLE NOT NULL DEFAULT 0,
  tps4 DOUBLE NOT NULL DEFAULT 0,
  tps5 DOUBLE NOT NULL DEFAULT 0,
  tps6 DOUBLE NOT NULL DEFAULT 0,
  tps7 DOUBLE NOT NULL DEFAULT 0,
  tps8 DOUBLE NOT NULL DEFAULT 0,
  tps9 DOUBLE NOT NULL DEFAULT 0,
  tpc1 DOUBLE NOT NULL DEFAULT 0,
  tpc2 DOUBLE NOT NULL DEFAULT 0,
  tpc3 DOUBLE NOT NULL DEFAULT 0,
  tpc4 DOUBLE NOT NULL DEFAULT 0,
  tpc5 DOUBLE NOT NULL DEFAULT 0,
  tpc6 DOUBLE NOT NULL DEFAULT 0,
  tpc7 DOUBLE NOT NULL DEFAULT 0,
  tpc8 DOUBLE NOT NULL DEFAULT 0,
  tpc9 DOUBLE NOT NULL DEFAULT 0,
  chupito VARCHAR(5) NOT NULL DEFAULT '0',
  cps1 DOUBLE NOT NULL DEFAULT 0,
  cps2 DOUBLE NOT NULL DEFAULT 0,
  cps3 DOUBLE NOT NULL DEFAULT 0,
  cps4 DOUBLE NOT NULL DEFAULT 0,
  cps5 DOUBLE NOT NULL DEFAULT 0,
  cps6 DOUBLE NOT NULL DEFAULT 0,
  cps7 DOUBLE NOT NULL DEFAULT 0,
  cps8 DOUBLE NOT NULL DEFAULT 0,
  cps9 DOUBLE NOT NULL DEFAULT 0,
  cpc1 DOUBLE NOT NULL DEFAULT 0,
  cpc2 DOUBLE NOT NULL DEFAULT 0,
  cpc3 DOUBLE NOT NULL DEFAULT 0,
  cpc4 DOUBLE NOT NULL DEFAULT 0,
  cpc5 DOUBLE NOT NULL DEFAULT 0,
  cpc6 DOUBLE NOT NULL DEFAULT 0,
  cpc7 DOUBLE NOT NULL DEFAULT 0,
  cpc8 DOUBLE NOT NULL DEFAULT 0,
  cpc9 DOUBLE NOT NULL DEFAULT 0,
  copa VARCHAR(5) NOT NULL DEFAULT '0',
  ingrediente INT NOT NULL DEFAULT 0,
  cant_ingrediente DOUBLE NOT NULL DEFAULT 0,
  iva INT NOT NULL DEFAULT 0,
  activo VARCHAR(5) NOT NULL DEFAULT '1',
  filename VARCHAR(255) NOT NULL DEFAULT '',
  imagen LONGBLOB NULL,
  referencia VARCHAR(100) NOT NULL DEFAULT '',
  proveedor INT NOT NULL DEFAULT 0,
  ref_proveedor VARCHAR(100) NOT NULL DEFAULT '',
  psp DOUBLE NOT NULL DEFAULT 0,
  pcp DOUBLE NOT NULL DEFAULT 0,
  beneficio DOUBLE NOT NULL DEFAULT 0,
  mostrar_carta VARCHAR(5) NOT NULL DEFAULT '0',
  grupo INT NOT NULL DEFAULT 0,
  mr DOUBLE NOT NULL DEFAULT 0,
  dr INT NOT NULL DEFAULT 0,
  lote VARCHAR(5) NOT NULL DEFAULT '0',
  pirotecnia VARCHAR(5) NOT NULL DEFAULT '0',
  promo3x2 VARCHAR(5) NOT NULL DEFAULT '0',
  cant_promo3x2 INT NOT NULL DEFAULT 0,
  minutos_gratis INT NOT NULL DEFAULT 0,
  minutos_minimos INT NOT NULL DEFAULT 0,
  tarificacion_minutos VARCHAR(5) NOT NULL DEFAULT '0',
  pb_imp_vari DOUBLE NOT NULL DEFAULT 0,
  stock DOUBLE NOT NULL DEFAULT 0,
  PRIMARY KEY (id),
  KEY codigo_de_barras (codigo_de_barras)
) DEFAULT CHARSET=utf8;

CREATE TABLE IF NOT EXISTS proveedores (
  id INT NOT NULL AUTO_INCREMENT,
  nombre VARCHAR(255) NOT NULL DEFAULT '',
  cif VARCHAR(50) NOT NULL DEFAULT '',
  direccion VARCHAR(255) NOT NULL DEFAULT '',
  poblacion VARCHAR(100) NOT NULL DEFAULT '',
  cod_postal VARCHAR(20) NOT NULL DEFAULT '',
  cod_provincia INT NOT NULL DEFAULT 0,
  cod_pais INT NOT NULL DEFAULT 0,
  telefono VARCHAR(50) NOT NULL DEFAULT '',
  email VARCHAR(100) NOT NULL DEFAULT '',
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;

CREATE TABLE IF NOT EXISTS formas_de_pago (
  id INT NOT NULL AUTO_INCREMENT,
  descripcion VARCHAR(255) NOT NULL DEFAULT '',
  tipo_de_aplazamiento VARCHAR(5) NOT NULL DEFAULT '1',
  recibos_por_defecto VARCHAR(5) NOT NULL DEFAULT '1',
  dias_aplazados VARCHAR(20) NOT NULL DEFAULT '',
  plazos VARCHAR(20) NOT NULL DEFAULT '',
  importe_Aplazado VARCHAR(20) NOT NULL DEFAULT '',
  pagado_al_vencimiento VARCHAR(5) NOT NULL DEFAULT '0',
  pago_metalico VARCHAR(5) NOT NULL DEFAULT '0',
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;

CREATE TABLE IF NOT EXISTS locales (
  id INT NOT NULL AUTO_INCREMENT,
  descripcion VARCHAR(255) NOT NULL DEFAULT '',
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;

CREATE TABLE IF NOT EXISTS paises (
  id INT NOT NULL AUTO_INCREMENT,
  descripcion VARCHAR(255) NOT NULL DEFAULT '',
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;

CREATE TABLE IF NOT EXISTS provincias (
  id INT NOT NULL AUTO_INCREMENT,
  descripcion VARCHAR(255) NOT NULL DEFAULT '',
  cod_pais INT NOT NULL DEFAULT 0,
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;

-- DATOS DE MUESTRA
INSERT IGNORE INTO paises (id, descripcion) VALUES (1, 'España'), (2, 'Francia'), (3, 'Portugal');
INSERT IGNORE INTO provincias (id, descripcion, cod_pais) VALUES (1, 'Madrid', 1), (2, 'Barcelona', 1), (3, 'Valencia', 1), (4, 'Gironde', 2), (5, 'Lisboa', 3);
INSERT IGNORE INTO formas_de_pago (id, descripcion, pago_metalico) VALUES (1, 'Contado', '1'), (2, 'Tarjeta', '0'), (3, 'Transferencia 30 dias', '0');
INSERT IGNORE INTO locales (id, descripcion) VALUES (1, 'Tienda Centro');
INSERT IGNORE INTO proveedores (id, nombre, cif, poblacion, telefono) VALUES (1, 'Distribuciones Norte SL', 'B11111111', 'Bilbao', '944000000'), (2, 'Bebidas del Sur SA', 'A22222222', 'Sevilla', '954000000');
INSERT IGNORE INTO articulos (id, codigo, descripcion, codigo_de_barras, referencia, ps1, pc1, psp, pcp, iva) VALUES (1, '1', 'Cafe solo', '8400000000017', 'CAF-01', 1.00, 1.10, 0.30, 0.33, 1), (2, '2', 'Agua 50cl', '8400000000024', 'AGU-50', 0.91, 1.00, 0.20, 0.22, 1);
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
INSERT IGNORE INTO grupo (ID, descripcion) VALUES (1, 'Bebidas'), (2, 'Comidas');
INSERT IGNORE INTO familias (id, descripcion, grupo) VALUES (1, 'Refrescos', '1'), (2, 'Bocadillos', '2');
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
