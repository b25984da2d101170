Imports System.Data.OleDb
Imports mmb = System.Windows.Forms
Partial Public Class DatabaseHelper
    Implements IDisposable
    Public Delegate Sub RowChangedHandler(ByVal sender As Object)
    Public Delegate Sub RowUpdatedHandler(ByVal sender As Object)
    Friend WithEvents mobjDataAdapter As OleDbDataAdapter
    Friend WithEvents mobjDataSet As DataSet
    Private mobjRowChanged As RowChangedHandler
    Private mobjRowUpdated As RowUpdatedHandler
    Friend WithEvents mobjConnection As OleDbConnection

    Public Sub New()

    End Sub
    Public Sub New(ByVal strQuerySource As String, ByVal strConnectionString As String, ByVal strQueryName As String, Optional ByVal strSortExpression As String = "")
        RunQuery(strQuerySource, strConnectionString, strQueryName, strSortExpression)
    End Sub
    Public Sub New(ByVal objConnection As OleDbConnection)
        mobjConnection = objConnection
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose

        If Not mobjDataAdapter Is Nothing Then mobjDataAdapter.Dispose()
        If Not mobjDataSet Is Nothing Then mobjDataSet.Dispose()
        If Not mobjCommandBuilder Is Nothing Then mobjCommandBuilder.Dispose()

        mobjDataAdapter = Nothing
        mobjDataSet = Nothing
        mobjCommandBuilder = Nothing

    End Sub
    Private mobjCommandBuilder As OleDbCommandBuilder
End Class
