Imports MySql.Data.MySqlClient
' Piezas prestadas que la pantalla de venta (parte 7) usa y que escriben otras partes. Cada bloque
' dice de quien es; el que llega de su dueño sustituye al de aqui.
