Imports System.Data.SqlClient

''' <summary>
''' Binds the list to a DataTable, setting DataSource before choosing which columns it displays and
''' returns.
''' </summary>
Public Class ListBox
    Inherits System.Windows.Forms.ListBox
    Public Sub Initialize(ByVal vDataTable As DataTable, ByVal vValueMember As String, ByVal vDisplayMember As String)
        Me.DataSource = vDataTable
        Me.DisplayMember = vDisplayMember
        Me.ValueMember = vValueMember
    End Sub
End Class
