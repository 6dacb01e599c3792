Imports System
Imports MySql.Data.MySqlClient
Imports System.Windows
Imports System.Windows.Forms
Imports System.Threading
Imports System.Data.SqlClient
Imports System.Management
Imports System.Configuration.ConfigurationSettings
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Management.ManagementObject
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Web

Partial Class tpv
    Inherits System.Windows.Forms.Form

End Class
