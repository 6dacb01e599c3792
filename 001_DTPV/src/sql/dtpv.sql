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
-- Pedidos a proveedores: the header id is the number the order screen shows (cod_pedido); its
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
  Importe DECIMAL(14,2) DEFAULT 0,
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;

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
  cantidad DECIMAL(14,2) DEFAULT 0,
  precio_compra_unidad DECIMAL(14,2) DEFAULT 0,
  descuento_linea DECIMAL(14,2) DEFAULT 0,
  total_linea DECIMAL(14,2) DEFAULT 0,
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
  Importe DECIMAL(14,2) DEFAULT 0,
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
  cantidad DECIMAL(14,2) DEFAULT 0,
  precio_compra_unidad DECIMAL(14,2) DEFAULT 0,
  descuento_linea DECIMAL(14,2) DEFAULT 0,
  total_linea DECIMAL(14,2) DEFAULT 0,
  Articulo_recibido VARCHAR(2) DEFAULT 'No',
  comentarios_Articulo TEXT,
  PRIMARY KEY (ID),
  KEY codigo_albaran (codigo_albaran)
) DEFAULT CHARSET=utf8;

-- prestada de parte 3s: proveedores
CREATE TABLE IF NOT EXISTS proveedores (
  id INT NOT NULL AUTO_INCREMENT,
  nombre VARCHAR(150),
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;
-- fin prestada
-- prestada de parte 3s: formas_de_pago
CREATE TABLE IF NOT EXISTS formas_de_pago (
  id INT NOT NULL AUTO_INCREMENT,
  descripcion VARCHAR(100),
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;
-- fin prestada
-- prestada de parte 3s: locales
CREATE TABLE IF NOT EXISTS locales (
  id INT NOT NULL AUTO_INCREMENT,
  descripcion VARCHAR(100),
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;
-- fin prestada
-- prestada de parte 6: divisas
CREATE TABLE IF NOT EXISTS divisas (
  id INT NOT NULL AUTO_INCREMENT,
  descripcion VARCHAR(100),
  simbolo VARCHAR(10),
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;
-- fin prestada
-- prestada de parte 3s: articulos
CREATE TABLE IF NOT EXISTS articulos (
  id INT NOT NULL AUTO_INCREMENT,
  referencia VARCHAR(100),
  descripcion VARCHAR(255),
  pcp VARCHAR(20),
  iva VARCHAR(5),
  PRIMARY KEY (id)
) DEFAULT CHARSET=utf8;
-- fin prestada
-- == Fin parte 5 ==

-- == Parte 6: configuracion y administracion ==
-- == Fin parte 6 ==

-- == Parte 7: pantalla de venta ==
-- == Fin parte 7 ==

-- == Parte 8: restaurante ==
-- == Fin parte 8 ==
