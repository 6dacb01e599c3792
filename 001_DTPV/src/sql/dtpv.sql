-- Schema of the D-TPV database. CrearBD ("Crear Base de Datos") and the start scripts run it.
-- One statement per ";" at the end of a line. Statements after a line "-- DATOS DE MUESTRA" in a
-- section are sample data, skipped when CrearBD's "No incluir datos de muestra" is checked.
-- One section per part of the program.

-- == Start, connection, notifications ==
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
-- == End of start, connection, notifications ==

-- == Shared dialogs ==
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
INSERT IGNORE INTO formas_de_pago (id, descripcion, pago_metalico) VALUES (1, 'Contado', '1'), (2, 'Tarjeta de crédito', '0'), (3, 'Transferencia 30 dias', '0');
INSERT IGNORE INTO locales (id, descripcion) VALUES (1, 'Tienda Centro');
INSERT IGNORE INTO proveedores (id, nombre, cif, poblacion, telefono) VALUES (1, 'Distribuciones Norte SL', 'B11111111', 'Bilbao', '944000000'), (2, 'Bebidas del Sur SA', 'A22222222', 'Sevilla', '954000000');
INSERT IGNORE INTO articulos (id, codigo, descripcion, codigo_de_barras, referencia, ps1, pc1, psp, pcp, iva) VALUES (1, '1', 'Cafe solo', '8400000000017', 'CAF-01', 1.00, 1.10, 0.30, 0.33, 1), (2, '2', 'Agua 50cl', '8400000000024', 'AGU-50', 0.91, 1.00, 0.20, 0.22, 1);
-- == End of shared dialogs ==

-- == Articles and stock ==
-- mod_Art_cod_bar reads familia..familia10 as text (reader("familia") <> "").
ALTER TABLE articulos MODIFY COLUMN familia VARCHAR(20) NOT NULL DEFAULT '0';
ALTER TABLE articulos MODIFY COLUMN familia2 VARCHAR(20) NOT NULL DEFAULT '0';
ALTER TABLE articulos MODIFY COLUMN familia3 VARCHAR(20) NOT NULL DEFAULT '0';
ALTER TABLE articulos MODIFY COLUMN familia4 VARCHAR(20) NOT NULL DEFAULT '0';
ALTER TABLE articulos MODIFY COLUMN familia5 VARCHAR(20) NOT NULL DEFAULT '0';
ALTER TABLE articulos MODIFY COLUMN familia6 VARCHAR(20) NOT NULL DEFAULT '0';
ALTER TABLE articulos MODIFY COLUMN familia7 VARCHAR(20) NOT NULL DEFAULT '0';
ALTER TABLE articulos MODIFY COLUMN familia8 VARCHAR(20) NOT NULL DEFAULT '0';
ALTER TABLE articulos MODIFY COLUMN familia9 VARCHAR(20) NOT NULL DEFAULT '0';
ALTER TABLE articulos MODIFY COLUMN familia10 VARCHAR(20) NOT NULL DEFAULT '0';
ALTER TABLE articulos ADD COLUMN IF NOT EXISTS imprimir_cocina VARCHAR(5) DEFAULT '0';
ALTER TABLE articulos ADD COLUMN IF NOT EXISTS ingrediente_2 VARCHAR(20) DEFAULT '0';
ALTER TABLE articulos ADD COLUMN IF NOT EXISTS cant_ingrediente_2 VARCHAR(20) DEFAULT '0';
ALTER TABLE articulos ADD COLUMN IF NOT EXISTS ingrediente_3 VARCHAR(20) DEFAULT '0';
ALTER TABLE articulos ADD COLUMN IF NOT EXISTS cant_ingrediente_3 VARCHAR(20) DEFAULT '0';
ALTER TABLE articulos ADD COLUMN IF NOT EXISTS ingrediente_4 VARCHAR(20) DEFAULT '0';
ALTER TABLE articulos ADD COLUMN IF NOT EXISTS cant_ingrediente_4 VARCHAR(20) DEFAULT '0';
ALTER TABLE articulos ADD COLUMN IF NOT EXISTS ingrediente_5 VARCHAR(20) DEFAULT '0';
ALTER TABLE articulos ADD COLUMN IF NOT EXISTS cant_ingrediente_5 VARCHAR(20) DEFAULT '0';
ALTER TABLE articulos ADD COLUMN IF NOT EXISTS ingrediente_6 VARCHAR(20) DEFAULT '0';
ALTER TABLE articulos ADD COLUMN IF NOT EXISTS cant_ingrediente_6 VARCHAR(20) DEFAULT '0';
ALTER TABLE articulos ADD COLUMN IF NOT EXISTS ingrediente_7 VARCHAR(20) DEFAULT '0';
ALTER TABLE articulos ADD COLUMN IF NOT EXISTS cant_ingrediente_7 VARCHAR(20) DEFAULT '0';
ALTER TABLE articulos ADD COLUMN IF NOT EXISTS ingrediente_8 VARCHAR(20) DEFAULT '0';
ALTER TABLE articulos ADD COLUMN IF NOT EXISTS cant_ingrediente_8 VARCHAR(20) DEFAULT '0';
ALTER TABLE articulos ADD COLUMN IF NOT EXISTS ingrediente_9 VARCHAR(20) DEFAULT '0';
ALTER TABLE articulos ADD COLUMN IF NOT EXISTS cant_ingrediente_9 VARCHAR(20) DEFAULT '0';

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
-- == End of articles and stock ==

-- == Families, VAT, offers, labels, kitchen ==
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
  description VARCHAR(100) DEFAULT '',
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
  mr VARCHAR(20) DEFAULT '0',
  dr VARCHAR(10) DEFAULT '0',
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
-- == End of families, VAT, offers, labels, kitchen ==

-- == Clients and loyalty ==
CREATE TABLE IF NOT EXISTS clientes (
  id INT NOT NULL AUTO_INCREMENT,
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
  dto DOUBLE NOT NULL DEFAULT 0,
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
  cada_x_euros VARCHAR(20) NOT NULL DEFAULT '0,00',
  imp_rec_grat VARCHAR(20) NOT NULL DEFAULT '0,00',
  PRIMARY KEY (ID)
) DEFAULT CHARSET=utf8;
INSERT IGNORE INTO CONF_rec_Grat (ID) VALUES (1),(2),(3),(4),(5),(6),(7);

CREATE TABLE IF NOT EXISTS asistencias (
  id INT NOT NULL AUTO_INCREMENT,
  id_cliente INT NOT NULL,
  fecha DATE,
  hora VARCHAR(8) NOT NULL DEFAULT '',
  entrada VARCHAR(1) NOT NULL DEFAULT '1',
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;

CREATE TABLE IF NOT EXISTS disenos_tarjeta (
  id INT NOT NULL AUTO_INCREMENT,
  nombre VARCHAR(100) NOT NULL DEFAULT '',
  datos TEXT,
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;

-- DATOS DE MUESTRA
INSERT IGNORE INTO tipo_cliente (id, descripcion) VALUES (1, 'General'), (2, 'Socio');
INSERT IGNORE INTO clientes (id, nombre, apellidos, telefono, email, fechaalta, tipo_cliente, N_Tarjeta, saldo, puntos) VALUES (1, 'Ana', 'Ruiz', '600000001', 'ana@example.com', '2024-01-10', 1, '1001', 20, 150), (2, 'Luis', 'Gil', '600000002', 'luis@example.com', '2024-02-11', 2, '1002', 5, 40);
-- == End of clients and loyalty ==

-- == Client orders, delivery notes, invoices and tickets ==
-- Client orders: header (number and series) and lines (codigo_pedido, serie_pedido).
CREATE TABLE IF NOT EXISTS pedidos_de_clientes (
  ID INT NOT NULL AUTO_INCREMENT,
  numero_pedido VARCHAR(20),
  serie_pedido VARCHAR(10) DEFAULT '0',
  codigo_cliente VARCHAR(20),
  cliente VARCHAR(100),
  codigo_divisa VARCHAR(20),
  codigo_forma_de_pago VARCHAR(20),
  codigo_local VARCHAR(20),
  referencia_pedido VARCHAR(100) DEFAULT '',
  expedicion VARCHAR(100) DEFAULT '',
  observaciones TEXT,
  Ccondiciones TEXT,
  detalles_envio TEXT,
  portes VARCHAR(20) DEFAULT '0',
  albara_valorado VARCHAR(20) DEFAULT '',
  Fecha DATE,
  fecha_Envio DATE,
  Enviado VARCHAR(5) DEFAULT 'No',
  Albaran VARCHAR(5) DEFAULT 'No',
  Factura VARCHAR(5) DEFAULT 'No',
  Importe VARCHAR(20) DEFAULT '0',
  PRIMARY KEY (ID)
) DEFAULT CHARSET=utf8;

CREATE TABLE IF NOT EXISTS lineas_pedidos_de_clientes (
  ID INT NOT NULL AUTO_INCREMENT,
  codigo_pedido VARCHAR(20),
  serie_pedido VARCHAR(10) DEFAULT '0',
  codigo_Articulo VARCHAR(20),
  referencia VARCHAR(50),
  descripcion_articulo VARCHAR(100),
  tipo_iva VARCHAR(10),
  cantidad VARCHAR(20),
  precio_compra_unidad VARCHAR(20),
  descuento_linea VARCHAR(20),
  total_linea VARCHAR(20),
  Articulo_Enviado VARCHAR(5) DEFAULT 'No',
  comentarios_Articulo TEXT,
  PRIMARY KEY (ID)
) DEFAULT CHARSET=utf8;

CREATE TABLE IF NOT EXISTS albaranes_de_clientes (
  ID INT NOT NULL AUTO_INCREMENT,
  pedido VARCHAR(20) DEFAULT '',
  numero_albaran VARCHAR(20),
  serie_albaran VARCHAR(10) DEFAULT '0',
  codigo_cliente VARCHAR(20),
  cliente VARCHAR(100),
  codigo_divisa VARCHAR(20),
  codigo_forma_de_pago VARCHAR(20),
  codigo_local VARCHAR(20),
  referencia_pedido VARCHAR(100) DEFAULT '',
  expedicion VARCHAR(100) DEFAULT '',
  observaciones TEXT,
  Ccondiciones TEXT,
  detalles_envio TEXT,
  portes VARCHAR(20) DEFAULT '0',
  albaran_valorado VARCHAR(20) DEFAULT '',
  Fecha DATE,
  fecha_Envio DATE,
  Enviado VARCHAR(5) DEFAULT 'No',
  Factura VARCHAR(5) DEFAULT 'No',
  Importe VARCHAR(20) DEFAULT '0',
  PRIMARY KEY (ID)
) DEFAULT CHARSET=utf8;

CREATE TABLE IF NOT EXISTS lineas_albaranes_de_clientes (
  ID INT NOT NULL AUTO_INCREMENT,
  pedido VARCHAR(20) DEFAULT '',
  codigo_albaran VARCHAR(20),
  serie_albaran VARCHAR(10) DEFAULT '0',
  codigo_Articulo VARCHAR(20),
  referencia VARCHAR(50),
  descripcion_articulo VARCHAR(100),
  tipo_iva VARCHAR(10),
  cantidad VARCHAR(20),
  precio_compra_unidad VARCHAR(20),
  descuento_linea VARCHAR(20),
  total_linea VARCHAR(20),
  Articulo_Enviado VARCHAR(5) DEFAULT 'No',
  comentarios_Articulo TEXT,
  PRIMARY KEY (ID)
) DEFAULT CHARSET=utf8;

CREATE TABLE IF NOT EXISTS facturas_de_clientes (
  ID INT NOT NULL AUTO_INCREMENT,
  pedido VARCHAR(20) DEFAULT '',
  albaran VARCHAR(20) DEFAULT '',
  numero_factura VARCHAR(20),
  serie_factura VARCHAR(10) DEFAULT '0',
  codigo_cliente VARCHAR(20),
  cliente VARCHAR(100),
  codigo_divisa VARCHAR(20),
  codigo_forma_de_pago VARCHAR(20),
  codigo_local VARCHAR(20),
  referencia_pedido VARCHAR(100) DEFAULT '',
  expedicion VARCHAR(100) DEFAULT '',
  observaciones TEXT,
  Ccondiciones TEXT,
  detalles_envio TEXT,
  portes VARCHAR(20) DEFAULT '0',
  Fecha DATE,
  fecha_Envio DATE,
  Enviado VARCHAR(5) DEFAULT 'No',
  Importe VARCHAR(20) DEFAULT '0',
  PRIMARY KEY (ID)
) DEFAULT CHARSET=utf8;

CREATE TABLE IF NOT EXISTS lineas_facturas_de_clientes (
  ID INT NOT NULL AUTO_INCREMENT,
  pedido VARCHAR(20) DEFAULT '',
  serie VARCHAR(10) DEFAULT '0',
  albaran VARCHAR(20) DEFAULT '',
  codigo_factura VARCHAR(20),
  codigo_Articulo VARCHAR(20),
  referencia VARCHAR(50),
  descripcion_articulo VARCHAR(100),
  tipo_iva VARCHAR(10),
  cantidad VARCHAR(20),
  precio_compra_unidad VARCHAR(20),
  descuento_linea VARCHAR(20),
  total_linea VARCHAR(20),
  Articulo_Enviado VARCHAR(5) DEFAULT 'No',
  comentarios_Articulo TEXT,
  PRIMARY KEY (ID)
) DEFAULT CHARSET=utf8;

-- Invoices made at the till from a ticket (estado 'Abierta', 'Cerrada' or 'Anulada').
CREATE TABLE IF NOT EXISTS facturas (
  ID INT NOT NULL AUTO_INCREMENT,
  estado VARCHAR(20) DEFAULT 'Abierta',
  comedor VARCHAR(20) DEFAULT '',
  mesa VARCHAR(20) DEFAULT '',
  ticket VARCHAR(20),
  local VARCHAR(20),
  tpv VARCHAR(20),
  sesion VARCHAR(20),
  vendedor VARCHAR(100),
  cliente VARCHAR(120),
  fecha VARCHAR(20),
  hora VARCHAR(20),
  base_imponible VARCHAR(20) DEFAULT '0',
  importe_iva VARCHAR(20) DEFAULT '0',
  importe VARCHAR(20) DEFAULT '0',
  serie VARCHAR(10) DEFAULT '',
  n_factura VARCHAR(20),
  n_cliente VARCHAR(120),
  n_vendedor VARCHAR(60),
  f_pago VARCHAR(60),
  PRIMARY KEY (ID)
) DEFAULT CHARSET=utf8;

-- Invoice layouts (dise_tarj): one row per layout, each field's position and font.
CREATE TABLE IF NOT EXISTS d_tar (
  ID INT NOT NULL AUTO_INCREMENT,
  NOMBRE VARCHAR(100),
  VISI_empre VARCHAR(10) DEFAULT 'True',
  T_FUEN_empre VARCHAR(60) DEFAULT 'Arial',
  TAMA_FUEN_empre VARCHAR(10) DEFAULT '10',
  empre_X VARCHAR(10) DEFAULT '0',
  empre_Y VARCHAR(10) DEFAULT '0',
  VISI_cif_empre VARCHAR(10) DEFAULT 'True',
  T_FUEN_cif_empre VARCHAR(60) DEFAULT 'Arial',
  TAMA_FUEN_cif_empre VARCHAR(10) DEFAULT '10',
  cif_empre_X VARCHAR(10) DEFAULT '0',
  cif_empre_Y VARCHAR(10) DEFAULT '0',
  VISI_tele_empre VARCHAR(10) DEFAULT 'True',
  T_FUEN_tele_empre VARCHAR(60) DEFAULT 'Arial',
  TAMA_FUEN_tele_empre VARCHAR(10) DEFAULT '10',
  tele_empre_X VARCHAR(10) DEFAULT '0',
  tele_empre_Y VARCHAR(10) DEFAULT '0',
  VISI_direcc_empre VARCHAR(10) DEFAULT 'True',
  T_FUEN_direcc_empre VARCHAR(60) DEFAULT 'Arial',
  TAMA_FUEN_direcc_empre VARCHAR(10) DEFAULT '10',
  direcc_empre_X VARCHAR(10) DEFAULT '0',
  direcc_empre_Y VARCHAR(10) DEFAULT '0',
  VISI_nom_cli VARCHAR(10) DEFAULT 'True',
  T_FUEN_nom_cli VARCHAR(60) DEFAULT 'Arial',
  TAMA_FUEN_nom_cli VARCHAR(10) DEFAULT '10',
  nom_cli_X VARCHAR(10) DEFAULT '0',
  nom_cli_Y VARCHAR(10) DEFAULT '0',
  VISI_cif_cli VARCHAR(10) DEFAULT 'True',
  T_FUEN_cif_cli VARCHAR(60) DEFAULT 'Arial',
  TAMA_FUEN_cif_cli VARCHAR(10) DEFAULT '10',
  cif_cli_X VARCHAR(10) DEFAULT '0',
  cif_cli_Y VARCHAR(10) DEFAULT '0',
  VISI_TELE_cli VARCHAR(10) DEFAULT 'True',
  T_FUEN_TELE_cli VARCHAR(60) DEFAULT 'Arial',
  TAMA_FUEN_TELE_cli VARCHAR(10) DEFAULT '10',
  TELE_cli_X VARCHAR(10) DEFAULT '0',
  TELE_cli_Y VARCHAR(10) DEFAULT '0',
  VISI_direcc_CLI VARCHAR(10) DEFAULT 'True',
  T_FUEN_direcc_CLI VARCHAR(60) DEFAULT 'Arial',
  TAMA_FUEN_direcc_CLI VARCHAR(10) DEFAULT '10',
  direcc_CLI_X VARCHAR(10) DEFAULT '0',
  direcc_CLI_Y VARCHAR(10) DEFAULT '0',
  VISI_fecha VARCHAR(10) DEFAULT 'True',
  T_FUEN_fecha VARCHAR(60) DEFAULT 'Arial',
  TAMA_FUEN_fecha VARCHAR(10) DEFAULT '10',
  fecha_X VARCHAR(10) DEFAULT '0',
  fecha_Y VARCHAR(10) DEFAULT '0',
  VISI_n_fact VARCHAR(10) DEFAULT 'True',
  T_FUEN_n_fact VARCHAR(60) DEFAULT 'Arial',
  TAMA_FUEN_n_fact VARCHAR(10) DEFAULT '10',
  n_fact_X VARCHAR(10) DEFAULT '0',
  n_fact_Y VARCHAR(10) DEFAULT '0',
  VISI_loc VARCHAR(10) DEFAULT 'True',
  T_FUEN_loc VARCHAR(60) DEFAULT 'Arial',
  TAMA_FUEN_loc VARCHAR(10) DEFAULT '10',
  loc_X VARCHAR(10) DEFAULT '0',
  loc_Y VARCHAR(10) DEFAULT '0',
  VISI_mesa VARCHAR(10) DEFAULT 'True',
  T_FUEN_mesa VARCHAR(60) DEFAULT 'Arial',
  TAMA_FUEN_mesa VARCHAR(10) DEFAULT '10',
  mesa_X VARCHAR(10) DEFAULT '0',
  mesa_Y VARCHAR(10) DEFAULT '0',
  VISI_n_comen VARCHAR(10) DEFAULT 'True',
  T_FUEN_n_comen VARCHAR(60) DEFAULT 'Arial',
  TAMA_FUEN_n_comen VARCHAR(10) DEFAULT '10',
  n_comen_X VARCHAR(10) DEFAULT '0',
  n_comen_Y VARCHAR(10) DEFAULT '0',
  PRIMARY KEY (ID)
) DEFAULT CHARSET=utf8;

-- == End of client orders, delivery notes, invoices and tickets ==

-- == Suppliers ==
-- Supplier orders: the header id is the number the order screen shows (cod_pedido); its
-- lines are written as they are added, under codigo_pedido, before the header exists.
CREATE TABLE IF NOT EXISTS pedidos_a_proveedores (
  id INT NOT NULL,
  codigo_proveedor INT,
  proveedor VARCHAR(150),
  codigo_divisa INT,
  codigo_forma_de_pago INT,
  codigo_local INT,
  referencia_pedido VARCHAR(100),
  expedicion VARCHAR(100),
  observaciones TEXT,
  Ccondiciones TEXT,
  detalles_envio TEXT,
  portes VARCHAR(100),
  albara_valorado VARCHAR(100),
  Fecha DATE,
  Fecha_recepcion DATE,
  Recibido VARCHAR(2) DEFAULT 'No',
  Albaran VARCHAR(2) DEFAULT 'No',
  Factura VARCHAR(2) DEFAULT 'No',
  Importe VARCHAR(20) DEFAULT '0',
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;

-- Amounts are kept as the screens write them, in the regional format ("0,50").
-- tipo_iva is the position in the line screens' VAT list ("21","10","4","21","22","0","5").
-- codigo_Articulo is "-" for a free-text article.
CREATE TABLE IF NOT EXISTS lineas_pedidos_a_proveedores (
  ID INT NOT NULL AUTO_INCREMENT,
  codigo_pedido INT,
  codigo_Articulo VARCHAR(20),
  referencia VARCHAR(100) DEFAULT '',
  referencia_proveedor VARCHAR(100) DEFAULT '',
  descripcion_articulo VARCHAR(255) DEFAULT '',
  tipo_iva INT DEFAULT 0,
  cantidad VARCHAR(20) DEFAULT '0',
  precio_compra_unidad VARCHAR(20) DEFAULT '0',
  descuento_linea VARCHAR(20) DEFAULT '0',
  total_linea VARCHAR(20) DEFAULT '0',
  Articulo_recibido VARCHAR(2) DEFAULT 'No',
  comentarios_Articulo TEXT,
  PRIMARY KEY (ID),
  KEY codigo_pedido (codigo_pedido)
) DEFAULT CHARSET=utf8;

CREATE TABLE IF NOT EXISTS albaranes_a_proveedores (
  id INT NOT NULL,
  codigo_proveedor INT,
  proveedor VARCHAR(150),
  codigo_divisa INT,
  codigo_forma_de_pago INT,
  codigo_local INT,
  referencia_pedido VARCHAR(100),
  expedicion VARCHAR(100),
  observaciones TEXT,
  Ccondiciones TEXT,
  detalles_envio TEXT,
  portes VARCHAR(100),
  Fecha DATE,
  Enviado VARCHAR(2) DEFAULT 'No',
  Factura VARCHAR(2) DEFAULT 'No',
  Importe VARCHAR(20) DEFAULT '0',
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;

CREATE TABLE IF NOT EXISTS lineas_albaranes_a_proveedores (
  ID INT NOT NULL AUTO_INCREMENT,
  codigo_albaran INT,
  codigo_Articulo VARCHAR(20),
  referencia VARCHAR(100) DEFAULT '',
  referencia_proveedor VARCHAR(100) DEFAULT '',
  descripcion_articulo VARCHAR(255) DEFAULT '',
  tipo_iva INT DEFAULT 0,
  cantidad VARCHAR(20) DEFAULT '0',
  precio_compra_unidad VARCHAR(20) DEFAULT '0',
  descuento_linea VARCHAR(20) DEFAULT '0',
  total_linea VARCHAR(20) DEFAULT '0',
  Articulo_recibido VARCHAR(2) DEFAULT 'No',
  comentarios_Articulo TEXT,
  PRIMARY KEY (ID),
  KEY codigo_albaran (codigo_albaran)
) DEFAULT CHARSET=utf8;

-- == End of suppliers ==

-- == Settings and administration ==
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

-- The exchange screen's groups of an article (alta_articulo/listart "Grupo Bolsa", "Grupo Bolsa adicional").
ALTER TABLE articulos ADD COLUMN IF NOT EXISTS pb_grupo INT NOT NULL DEFAULT 0, ADD COLUMN IF NOT EXISTS pb_grupo2 INT NOT NULL DEFAULT 0;

-- DATOS DE MUESTRA
INSERT IGNORE INTO divisas (id, descripcion, simbolo) VALUES (1, 'Euro', '€'), (2, 'Dolar', '$');
INSERT IGNORE INTO paises (id, descripcion) VALUES (1, 'España'), (2, 'Francia');
INSERT IGNORE INTO locales (id, descripcion) VALUES (1, 'Tienda Centro');
-- == End of settings and administration ==

-- == Sales screen ==
CREATE TABLE IF NOT EXISTS sesiones (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, local VARCHAR(10), tpv VARCHAR(10), fecha_apertura VARCHAR(10), hora_apertura VARCHAR(8), fecha_cierre VARCHAR(10), hora_cierre VARCHAR(8), vendedor VARCHAR(20), abierta VARCHAR(1) NOT NULL DEFAULT '1');
CREATE TABLE IF NOT EXISTS tickets (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, nombre_cliente VARCHAR(120), comedor VARCHAR(10) DEFAULT '0', mesa VARCHAR(10) DEFAULT '0', N_ticket VARCHAR(20), local VARCHAR(10), tpv VARCHAR(10), sesion VARCHAR(20), vendedor VARCHAR(20), cliente VARCHAR(20), f_pago VARCHAR(60), f_pago_2 VARCHAR(60), fecha VARCHAR(10), hora VARCHAR(8), importe_entregado_fp1 VARCHAR(20) DEFAULT '0', importe_entregado_fp2 VARCHAR(20) DEFAULT '0', importe_devuelto VARCHAR(20) DEFAULT '0', importe_total VARCHAR(20) DEFAULT '0', tipo VARCHAR(20), saldo_regalo VARCHAR(20) DEFAULT '0', mr VARCHAR(20) DEFAULT '0', anulado VARCHAR(1) NOT NULL DEFAULT '0');
CREATE TABLE IF NOT EXISTS tickets_temp LIKE tickets;
CREATE TABLE IF NOT EXISTS L_tickets (ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY, N_ticket VARCHAR(20), cod_art VARCHAR(20), desc_Art VARCHAR(120), num_Art VARCHAR(12), Cod_cliente VARCHAR(20), Nombre_cliente VARCHAR(120), fecha VARCHAR(10), hora VARCHAR(8), Cod_Camarero VARCHAR(20), Nombre_camarero VARCHAR(60), tarifa VARCHAR(10), precio_SIVA VARCHAR(20), precio_CIVA VARCHAR(20), dto VARCHAR(10), TOTAL_IMPORTE_SDTO VARCHAR(20), TOTAL_IMPORTE VARCHAR(20), grupo VARCHAR(10), iva_art VARCHAR(10), id_tag_serie VARCHAR(20) DEFAULT '0', tag_serie VARCHAR(60) DEFAULT '0', local VARCHAR(10), mr VARCHAR(20), dr VARCHAR(20), tpv VARCHAR(10));
CREATE TABLE IF NOT EXISTS L_tickets_temp LIKE L_tickets;
CREATE TABLE IF NOT EXISTS Tickets_apar (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, cliente VARCHAR(20), n_cliente VARCHAR(120), comedor VARCHAR(10), mesa VARCHAR(10), ticket VARCHAR(20), tpv VARCHAR(10), sesion VARCHAR(20), vendedor VARCHAR(20), hora VARCHAR(8), importe VARCHAR(20), anulado VARCHAR(1) NOT NULL DEFAULT '0');
CREATE TABLE IF NOT EXISTS l_tickets_apar LIKE L_tickets;
CREATE TABLE IF NOT EXISTS apar_scan (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, tpv VARCHAR(10), sesion VARCHAR(20), ticket VARCHAR(20), cod VARCHAR(20), cant VARCHAR(12));
CREATE TABLE IF NOT EXISTS anotaciones_de_caja (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, tipo_movimiento VARCHAR(40), descripcion VARCHAR(200), importe VARCHAR(20), fecha VARCHAR(10), hora VARCHAR(8), local VARCHAR(10), tpv VARCHAR(10), sesion VARCHAR(20), saldo_caja VARCHAR(20));
CREATE TABLE IF NOT EXISTS apertura_de_cajon (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, local VARCHAR(10), tpv VARCHAR(10), id_vendedor VARCHAR(20), vendedor VARCHAR(60), fecha VARCHAR(10), hora VARCHAR(8));
CREATE TABLE IF NOT EXISTS vales (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, n_vale VARCHAR(20), local VARCHAR(10), tpv VARCHAR(10), sesion VARCHAR(20), vendedor VARCHAR(20), cliente VARCHAR(20), fecha VARCHAR(10), importe_total VARCHAR(20), usado VARCHAR(1) DEFAULT '0', anulado VARCHAR(1) DEFAULT '0');
CREATE TABLE IF NOT EXISTS promo_importe (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, importe_desde VARCHAR(20), importe_hasta VARCHAR(20), importe_Vale VARCHAR(20), dias_valido VARCHAR(5));
CREATE TABLE IF NOT EXISTS tags_numeros (ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY, ID_articulo VARCHAR(20), N_TAG_Serie VARCHAR(100), Vendido VARCHAR(5) NOT NULL DEFAULT '0');
CREATE TABLE IF NOT EXISTS camareros (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, nombre VARCHAR(60) DEFAULT '', apellidos VARCHAR(100) DEFAULT '', telefono VARCHAR(30) DEFAULT '', EMAIL VARCHAR(100) DEFAULT '', fechaalta DATE, usuario VARCHAR(60) DEFAULT '', password VARCHAR(60) DEFAULT '', n_tarjeta VARCHAR(60) DEFAULT '', filename VARCHAR(250) DEFAULT '---', activo VARCHAR(1) DEFAULT '1', encargado VARCHAR(1) DEFAULT '0', gestion VARCHAR(1) DEFAULT '0', imagen LONGBLOB);
INSERT IGNORE INTO camareros (id, nombre, n_tarjeta, fechaalta, encargado) VALUES (1, 'Encargado', '1', '2024-01-01', '1');
-- == End of sales screen ==

-- == Restaurant ==
-- comedores: the dining rooms (configmesas); tpv_mesas_2 shows ids 1 to 9. COPIA_SEGURIDAD copies
-- id, descripcion.
CREATE TABLE IF NOT EXISTS comedores (
  id INT NOT NULL AUTO_INCREMENT,
  descripcion VARCHAR(200) NOT NULL DEFAULT '',
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;

-- mesas: the tables of each dining room (n_comedor), shown by tpv_mesas_2 on its buttons
-- (descripcion); n_comensales is the table's usual diners, n_comensales_temp the diners now
-- seated (guardarcomensales_temp, read back by tpv for the invoice). COPIA_SEGURIDAD copies the
-- first five columns.
CREATE TABLE IF NOT EXISTS mesas (
  id INT NOT NULL AUTO_INCREMENT,
  n_comedor INT NOT NULL DEFAULT 0,
  n_mesa INT NOT NULL DEFAULT 0,
  descripcion VARCHAR(200) NOT NULL DEFAULT '',
  n_comensales VARCHAR(10) NOT NULL DEFAULT '0',
  n_comensales_temp VARCHAR(10) NOT NULL DEFAULT '0',
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;

-- The virtual menu parks a table's order with its dining room and table (Carta_Virtual).
ALTER TABLE l_tickets_apar ADD COLUMN IF NOT EXISTS comedor VARCHAR(10) DEFAULT '0';
ALTER TABLE l_tickets_apar ADD COLUMN IF NOT EXISTS mesa VARCHAR(10) DEFAULT '0';

-- DATOS DE MUESTRA
INSERT IGNORE INTO comedores (id, descripcion) VALUES (1, 'Salon'), (2, 'Terraza');
INSERT IGNORE INTO mesas (id, n_comedor, n_mesa, descripcion, n_comensales) VALUES
  (1, 1, 1, 'Mesa 1', '4'), (2, 1, 2, 'Mesa 2', '2'), (3, 1, 3, 'Mesa 3', '6'),
  (4, 2, 4, 'Terraza 4', '4'), (5, 2, 5, 'Terraza 5', '2');
-- == End of restaurant ==
