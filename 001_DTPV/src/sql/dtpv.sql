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
-- == Fin parte 6 ==

-- == Parte 7: pantalla de venta ==
CREATE TABLE IF NOT EXISTS sesiones (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, local VARCHAR(10), tpv VARCHAR(10), fecha_apertura VARCHAR(10), hora_apertura VARCHAR(8), fecha_cierre VARCHAR(10), hora_cierre VARCHAR(8), vendedor VARCHAR(20), abierta VARCHAR(1) NOT NULL DEFAULT '1');
CREATE TABLE IF NOT EXISTS tickets (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, nombre_cliente VARCHAR(120), comedor VARCHAR(10) DEFAULT '0', mesa VARCHAR(10) DEFAULT '0', N_ticket VARCHAR(20), local VARCHAR(10), tpv VARCHAR(10), sesion VARCHAR(20), vendedor VARCHAR(20), cliente VARCHAR(20), f_pago VARCHAR(60), f_pago_2 VARCHAR(60), fecha VARCHAR(10), hora VARCHAR(8), importe_entregado_fp1 VARCHAR(20) DEFAULT '0', importe_entregado_fp2 VARCHAR(20) DEFAULT '0', importe_devuelto VARCHAR(20) DEFAULT '0', importe_total VARCHAR(20) DEFAULT '0', tipo VARCHAR(20), saldo_regalo VARCHAR(20) DEFAULT '0', mr VARCHAR(20), anulado VARCHAR(1) NOT NULL DEFAULT '0');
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
CREATE TABLE IF NOT EXISTS TAGS_Numeros (ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY, id_art VARCHAR(20), tag_numero VARCHAR(60), vendido VARCHAR(1) NOT NULL DEFAULT '0');
CREATE TABLE IF NOT EXISTS camareros (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, nombre VARCHAR(60), tarjeta VARCHAR(60), huella TEXT, password VARCHAR(60), encargado VARCHAR(1) DEFAULT '0', activo VARCHAR(1) DEFAULT '1');
CREATE TABLE IF NOT EXISTS excepciones (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, fecha VARCHAR(10), tpv VARCHAR(10), tramo_horario VARCHAR(5), tarifa VARCHAR(5));
-- prestada de parte 4: Facturas
CREATE TABLE IF NOT EXISTS Facturas (id INT NOT NULL AUTO_INCREMENT PRIMARY KEY, estado VARCHAR(20), comedor VARCHAR(10), mesa VARCHAR(10), ticket VARCHAR(20), local VARCHAR(10), tpv VARCHAR(10), sesion VARCHAR(20), vendedor VARCHAR(20), cliente VARCHAR(20), fecha VARCHAR(10), hora VARCHAR(8), base_imponible VARCHAR(20), importe_iva VARCHAR(20), importe VARCHAR(20), serie VARCHAR(10), n_factura VARCHAR(20), n_cliente VARCHAR(120), n_vendedor VARCHAR(60), f_pago VARCHAR(60));
-- fin prestada
INSERT IGNORE INTO camareros (id, nombre, tarjeta) VALUES (1, 'Encargado', '1');
-- == Fin parte 7 ==

-- == Parte 8: restaurante ==
-- == Fin parte 8 ==
