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
-- == Fin parte 7 ==

-- == Parte 8: restaurante ==
-- == Fin parte 8 ==
