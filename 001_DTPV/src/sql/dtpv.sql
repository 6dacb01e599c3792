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
-- Pedidos de clientes: cabecera (numero y serie) y lineas (codigo_pedido, serie_pedido).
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

-- Facturas hechas desde la TPV a partir de un ticket (estado 'Abierta', 'Cerrada' o 'Anulada').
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
  cliente VARCHAR(100),
  fecha VARCHAR(20),
  hora VARCHAR(20),
  base_imponible DOUBLE DEFAULT 0,
  importe_iva DOUBLE DEFAULT 0,
  importe DOUBLE DEFAULT 0,
  serie VARCHAR(10) DEFAULT '',
  n_factura VARCHAR(20),
  n_cliente VARCHAR(20),
  n_vendedor VARCHAR(20),
  PRIMARY KEY (ID)
) DEFAULT CHARSET=utf8;

-- Disenos de factura (dise_tarj): una fila por diseno, posiciones y fuentes de cada campo.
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

-- prestada de parte 3: clientes
CREATE TABLE IF NOT EXISTS clientes (
  ID INT NOT NULL AUTO_INCREMENT,
  nombre VARCHAR(100) DEFAULT '',
  apellidos VARCHAR(100) DEFAULT '',
  dni VARCHAR(20) DEFAULT '',
  direccion VARCHAR(200) DEFAULT '',
  telefono VARCHAR(30) DEFAULT '',
  PRIMARY KEY (ID)
) DEFAULT CHARSET=utf8;
-- fin prestada

-- prestada de parte 7: tickets
CREATE TABLE IF NOT EXISTS tickets (
  ID INT NOT NULL AUTO_INCREMENT,
  nombre_cliente VARCHAR(100) DEFAULT '',
  comedor VARCHAR(20) DEFAULT '',
  mesa VARCHAR(20) DEFAULT '',
  N_ticket VARCHAR(20),
  local VARCHAR(20),
  tpv VARCHAR(20),
  sesion VARCHAR(20),
  vendedor VARCHAR(20),
  cliente VARCHAR(20),
  f_pago VARCHAR(50),
  f_pago_2 VARCHAR(50) DEFAULT '',
  fecha DATE,
  hora VARCHAR(20),
  importe_entregado_fp1 VARCHAR(20) DEFAULT '0',
  importe_entregado_fp2 VARCHAR(20) DEFAULT '0',
  importe_devuelto VARCHAR(20) DEFAULT '0',
  importe_total VARCHAR(20) DEFAULT '0',
  tipo VARCHAR(10) DEFAULT '',
  saldo_regalo VARCHAR(20) DEFAULT '0',
  mr VARCHAR(20) DEFAULT '0',
  anulado VARCHAR(5) DEFAULT '0',
  PRIMARY KEY (ID)
) DEFAULT CHARSET=utf8;
-- fin prestada

-- prestada de parte 7: l_tickets
CREATE TABLE IF NOT EXISTS l_tickets (
  ID INT NOT NULL AUTO_INCREMENT,
  n_ticket VARCHAR(20),
  cod_art VARCHAR(20),
  desc_art VARCHAR(100),
  num_art VARCHAR(20),
  Precio_CIVA VARCHAR(20) DEFAULT '0',
  iva_art VARCHAR(10) DEFAULT '1',
  total_importe VARCHAR(20) DEFAULT '0',
  grupo VARCHAR(20) DEFAULT '',
  local VARCHAR(20),
  fecha DATE,
  PRIMARY KEY (ID)
) DEFAULT CHARSET=utf8;
-- fin prestada
-- == Fin parte 4 ==

-- == Parte 5: proveedores ==
-- == Fin parte 5 ==

-- == Parte 6: configuracion y administracion ==
-- == Fin parte 6 ==

-- == Parte 7: pantalla de venta ==
-- == Fin parte 7 ==

-- == Parte 8: restaurante ==
-- == Fin parte 8 ==
