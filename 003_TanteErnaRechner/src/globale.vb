''' <summary>
''' Project-wide shared fields holding a string, an integer, and DataSet, DataTable, DataColumn and
''' DataRow references that any code can read or replace.
''' </summary>
Module globale
	Public pfad As String
	Public ds_einstellungen As DataSet
    Public parameter As Integer
    Public dt_table As DataTable
    Public ds_spalte As DataColumn
    Public dz_zeile As DataRow
End Module
