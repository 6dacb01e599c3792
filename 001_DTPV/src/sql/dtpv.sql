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
-- prestada de parte comunes: articulos
CREATE TABLE IF NOT EXISTS articulos (
  id INT NOT NULL,
  descripcion_alta VARCHAR(255) DEFAULT '',
  fabricante VARCHAR(100) DEFAULT '',
  unidad_medida VARCHAR(20) DEFAULT '',
  unidades_o_medida VARCHAR(20) DEFAULT '',
  codigo_de_barras VARCHAR(50) DEFAULT '',
  codigo VARCHAR(50) DEFAULT '',
  descripcion VARCHAR(255) DEFAULT '',
  pagina VARCHAR(10) DEFAULT '',
  posicion VARCHAR(10) DEFAULT '',
  familia VARCHAR(100) DEFAULT '',
  pagina2 VARCHAR(10) DEFAULT '',
  posicion2 VARCHAR(10) DEFAULT '',
  familia2 VARCHAR(100) DEFAULT '',
  pagina3 VARCHAR(10) DEFAULT '',
  posicion3 VARCHAR(10) DEFAULT '',
  familia3 VARCHAR(100) DEFAULT '',
  pagina4 VARCHAR(10) DEFAULT '',
  posicion4 VARCHAR(10) DEFAULT '',
  familia4 VARCHAR(100) DEFAULT '',
  pagina5 VARCHAR(10) DEFAULT '',
  posicion5 VARCHAR(10) DEFAULT '',
  familia5 VARCHAR(100) DEFAULT '',
  pagina6 VARCHAR(10) DEFAULT '',
  posicion6 VARCHAR(10) DEFAULT '',
  familia6 VARCHAR(100) DEFAULT '',
  pagina7 VARCHAR(10) DEFAULT '',
  posicion7 VARCHAR(10) DEFAULT '',
  familia7 VARCHAR(100) DEFAULT '',
  pagina8 VARCHAR(10) DEFAULT '',
  posicion8 VARCHAR(10) DEFAULT '',
  familia8 VARCHAR(100) DEFAULT '',
  pagina9 VARCHAR(10) DEFAULT '',
  posicion9 VARCHAR(10) DEFAULT '',
  familia9 VARCHAR(100) DEFAULT '',
  pagina10 VARCHAR(10) DEFAULT '',
  posicion10 VARCHAR(10) DEFAULT '',
  familia10 VARCHAR(100) DEFAULT '',
  ps1 VARCHAR(20) DEFAULT '0',
  ps2 VARCHAR(20) DEFAULT '0',
  ps3 VARCHAR(20) DEFAULT '0',
  ps4 VARCHAR(20) DEFAULT '0',
  ps5 VARCHAR(20) DEFAULT '0',
  ps6 VARCHAR(20) DEFAULT '0',
  ps7 VARCHAR(20) DEFAULT '0',
  ps8 VARCHAR(20) DEFAULT '0',
  ps9 VARCHAR(20) DEFAULT '0',
  pc1 VARCHAR(20) DEFAULT '0',
  pc2 VARCHAR(20) DEFAULT '0',
  pc3 VARCHAR(20) DEFAULT '0',
  pc4 VARCHAR(20) DEFAULT '0',
  pc5 VARCHAR(20) DEFAULT '0',
  pc6 VARCHAR(20) DEFAULT '0',
  pc7 VARCHAR(20) DEFAULT '0',
  pc8 VARCHAR(20) DEFAULT '0',
  pc9 VARCHAR(20) DEFAULT '0',
  ingpos1 VARCHAR(10) DEFAULT '0',
  ingpos2 VARCHAR(10) DEFAULT '0',
  ingpos3 VARCHAR(10) DEFAULT '0',
  ingpos4 VARCHAR(10) DEFAULT '0',
  ingpos5 VARCHAR(10) DEFAULT '0',
  ingpos6 VARCHAR(10) DEFAULT '0',
  ingpos7 VARCHAR(10) DEFAULT '0',
  ingpos8 VARCHAR(10) DEFAULT '0',
  ingpos9 VARCHAR(10) DEFAULT '0',
  ingpos10 VARCHAR(10) DEFAULT '0',
  ingpos11 VARCHAR(10) DEFAULT '0',
  ingpos12 VARCHAR(10) DEFAULT '0',
  ingpos13 VARCHAR(10) DEFAULT '0',
  ingpos14 VARCHAR(10) DEFAULT '0',
  ingpos15 VARCHAR(10) DEFAULT '0',
  ingpos16 VARCHAR(10) DEFAULT '0',
  ingpos17 VARCHAR(10) DEFAULT '0',
  ingcant1 VARCHAR(20) DEFAULT '0',
  ingcant2 VARCHAR(20) DEFAULT '0',
  ingcant3 VARCHAR(20) DEFAULT '0',
  ingcant4 VARCHAR(20) DEFAULT '0',
  ingcant5 VARCHAR(20) DEFAULT '0',
  ingcant6 VARCHAR(20) DEFAULT '0',
  ingcant7 VARCHAR(20) DEFAULT '0',
  ingcant8 VARCHAR(20) DEFAULT '0',
  ingcant9 VARCHAR(20) DEFAULT '0',
  ingcant10 VARCHAR(20) DEFAULT '0',
  ingcant11 VARCHAR(20) DEFAULT '0',
  ingcant12 VARCHAR(20) DEFAULT '0',
  ingcant13 VARCHAR(20) DEFAULT '0',
  ingcant14 VARCHAR(20) DEFAULT '0',
  ingcant15 VARCHAR(20) DEFAULT '0',
  ingcant16 VARCHAR(20) DEFAULT '0',
  ingcant17 VARCHAR(20) DEFAULT '0',
  combinable VARCHAR(5) DEFAULT '0',
  tps1 VARCHAR(20) DEFAULT '0',
  tps2 VARCHAR(20) DEFAULT '0',
  tps3 VARCHAR(20) DEFAULT '0',
  tps4 VARCHAR(20) DEFAULT '0',
  tps5 VARCHAR(20) DEFAULT '0',
  tps6 VARCHAR(20) DEFAULT '0',
  tps7 VARCHAR(20) DEFAULT '0',
  tps8 VARCHAR(20) DEFAULT '0',
  tps9 VARCHAR(20) DEFAULT '0',
  tpc1 VARCHAR(20) DEFAULT '0',
  tpc2 VARCHAR(20) DEFAULT '0',
  tpc3 VARCHAR(20) DEFAULT '0',
  tpc4 VARCHAR(20) DEFAULT '0',
  tpc5 VARCHAR(20) DEFAULT '0',
  tpc6 VARCHAR(20) DEFAULT '0',
  tpc7 VARCHAR(20) DEFAULT '0',
  tpc8 VARCHAR(20) DEFAULT '0',
  tpc9 VARCHAR(20) DEFAULT '0',
  chupito VARCHAR(5) DEFAULT '0',
  cps1 VARCHAR(20) DEFAULT '0',
  cps2 VARCHAR(20) DEFAULT '0',
  cps3 VARCHAR(20) DEFAULT '0',
  cps4 VARCHAR(20) DEFAULT '0',
  cps5 VARCHAR(20) DEFAULT '0',
  cps6 VARCHAR(20) DEFAULT '0',
  cps7 VARCHAR(20) DEFAULT '0',
  cps8 VARCHAR(20) DEFAULT '0',
  cps9 VARCHAR(20) DEFAULT '0',
  cpc1 VARCHAR(20) DEFAULT '0',
  cpc2 VARCHAR(20) DEFAULT '0',
  cpc3 VARCHAR(20) DEFAULT '0',
  cpc4 VARCHAR(20) DEFAULT '0',
  cpc5 VARCHAR(20) DEFAULT '0',
  cpc6 VARCHAR(20) DEFAULT '0',
  cpc7 VARCHAR(20) DEFAULT '0',
  cpc8 VARCHAR(20) DEFAULT '0',
  cpc9 VARCHAR(20) DEFAULT '0',
  copa VARCHAR(5) DEFAULT '0',
  ingrediente VARCHAR(20) DEFAULT '0',
  cant_ingrediente VARCHAR(20) DEFAULT '0',
  iva VARCHAR(10) DEFAULT '0',
  activo VARCHAR(5) DEFAULT '1',
  filename VARCHAR(255) DEFAULT '',
  imagen LONGBLOB,
  referencia VARCHAR(50) DEFAULT '',
  pcp VARCHAR(20) DEFAULT '0',
  psp VARCHAR(20) DEFAULT '0',
  beneficio VARCHAR(20) DEFAULT '0',
  proveedor VARCHAR(20) DEFAULT '',
  ref_prove VARCHAR(50) DEFAULT '',
  imprimir_cocina VARCHAR(5) DEFAULT '0',
  mostrar_carta VARCHAR(5) DEFAULT '0',
  tarificacion_minutos VARCHAR(5) DEFAULT '0',
  min_min VARCHAR(10) DEFAULT '0',
  min_gratu VARCHAR(10) DEFAULT '0',
  pirotecnia VARCHAR(5) DEFAULT '0',
  mr VARCHAR(20) DEFAULT '0',
  dr VARCHAR(10) DEFAULT '0',
  lote VARCHAR(5) DEFAULT '0',
  ingrediente_2 VARCHAR(20) DEFAULT '0',
  cant_ingrediente_2 VARCHAR(20) DEFAULT '0',
  ingrediente_3 VARCHAR(20) DEFAULT '0',
  cant_ingrediente_3 VARCHAR(20) DEFAULT '0',
  ingrediente_4 VARCHAR(20) DEFAULT '0',
  cant_ingrediente_4 VARCHAR(20) DEFAULT '0',
  ingrediente_5 VARCHAR(20) DEFAULT '0',
  cant_ingrediente_5 VARCHAR(20) DEFAULT '0',
  ingrediente_6 VARCHAR(20) DEFAULT '0',
  cant_ingrediente_6 VARCHAR(20) DEFAULT '0',
  ingrediente_7 VARCHAR(20) DEFAULT '0',
  cant_ingrediente_7 VARCHAR(20) DEFAULT '0',
  ingrediente_8 VARCHAR(20) DEFAULT '0',
  cant_ingrediente_8 VARCHAR(20) DEFAULT '0',
  ingrediente_9 VARCHAR(20) DEFAULT '0',
  cant_ingrediente_9 VARCHAR(20) DEFAULT '0',
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;
-- fin prestada

CREATE TABLE IF NOT EXISTS ingredientes (
  id INT NOT NULL,
  stock_minimo VARCHAR(20) DEFAULT '0',
  avisar VARCHAR(5) DEFAULT '0',
  codigo VARCHAR(50) DEFAULT '',
  descripcion VARCHAR(255) DEFAULT '',
  ps1 VARCHAR(20) DEFAULT '0',
  ps2 VARCHAR(20) DEFAULT '0',
  ps3 VARCHAR(20) DEFAULT '0',
  ps4 VARCHAR(20) DEFAULT '0',
  ps5 VARCHAR(20) DEFAULT '0',
  ps6 VARCHAR(20) DEFAULT '0',
  ps7 VARCHAR(20) DEFAULT '0',
  ps8 VARCHAR(20) DEFAULT '0',
  ps9 VARCHAR(20) DEFAULT '0',
  pc1 VARCHAR(20) DEFAULT '0',
  pc2 VARCHAR(20) DEFAULT '0',
  pc3 VARCHAR(20) DEFAULT '0',
  pc4 VARCHAR(20) DEFAULT '0',
  pc5 VARCHAR(20) DEFAULT '0',
  pc6 VARCHAR(20) DEFAULT '0',
  pc7 VARCHAR(20) DEFAULT '0',
  pc8 VARCHAR(20) DEFAULT '0',
  pc9 VARCHAR(20) DEFAULT '0',
  stock VARCHAR(20) DEFAULT '0',
  filename VARCHAR(255) DEFAULT '',
  imagen LONGBLOB,
  stock2 VARCHAR(20) DEFAULT '0',
  stock3 VARCHAR(20) DEFAULT '0',
  stock4 VARCHAR(20) DEFAULT '0',
  stock5 VARCHAR(20) DEFAULT '0',
  stock6 VARCHAR(20) DEFAULT '0',
  stock7 VARCHAR(20) DEFAULT '0',
  stock8 VARCHAR(20) DEFAULT '0',
  stock9 VARCHAR(20) DEFAULT '0',
  mr VARCHAR(20) DEFAULT '0',
  dr VARCHAR(10) DEFAULT '0',
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;

CREATE TABLE IF NOT EXISTS incrementos_de_stock (
  id INT NOT NULL AUTO_INCREMENT,
  id_ingrediente VARCHAR(20),
  nombre_ingrediente VARCHAR(255),
  cantidad_incrementada_ingrediente VARCHAR(20),
  local VARCHAR(10),
  fecha DATE,
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;

CREATE TABLE IF NOT EXISTS lotes (
  id INT NOT NULL AUTO_INCREMENT,
  id_lote VARCHAR(20),
  id_articulo VARCHAR(20),
  descripcion VARCHAR(255),
  cant_articulo_lote VARCHAR(20) DEFAULT '1',
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;

CREATE TABLE IF NOT EXISTS tags_numeros (
  ID INT NOT NULL AUTO_INCREMENT,
  ID_articulo VARCHAR(20),
  N_TAG_Serie VARCHAR(100),
  Vendido VARCHAR(5) DEFAULT '0',
  PRIMARY KEY (ID)
) DEFAULT CHARSET=utf8;

CREATE TABLE IF NOT EXISTS articulos_puntos (
  ID INT NOT NULL,
  REFERENCIA VARCHAR(50) DEFAULT '',
  DESCRIPCION VARCHAR(255) DEFAULT '',
  DESCRIPCION_EXTENDIDA TEXT,
  CATEGORIA VARCHAR(100) DEFAULT '',
  COSTE_PUNTOS VARCHAR(20) DEFAULT '0',
  filename VARCHAR(255) DEFAULT '',
  imagen LONGBLOB,
  PRIMARY KEY (ID)
) DEFAULT CHARSET=utf8;
CREATE TABLE IF NOT EXISTS articulos_bolsa (
  id INT NOT NULL AUTO_INCREMENT,
  id_articulo VARCHAR(20),
  tarifa INT,
  minimo VARCHAR(20),
  maximo VARCHAR(20),
  umin VARCHAR(20),
  umax VARCHAR(20),
  t VARCHAR(20),
  imp_vari VARCHAR(20),
  cr VARCHAR(20),
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;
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
-- == Fin parte 6 ==

-- == Parte 7: pantalla de venta ==
-- == Fin parte 7 ==

-- == Parte 8: restaurante ==
-- == Fin parte 8 ==
