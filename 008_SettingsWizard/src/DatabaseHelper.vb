Imports System.Data.OleDb
Partial Public Class DatabaseHelper
    Implements IDisposable
    Public Delegate Sub RowChangedHandler(ByVal sender As Object)
    Public Delegate Sub RowUpdatedHandler(ByVal sender As Object)
    ''' <summary>
    ''' The adapter, DataSet and command builder are replaced together on each RunAdapter call, so
    ''' they always describe the most recent query.
    ''' </summary>
    Friend WithEvents mobjDataAdapter As OleDbDataAdapter
    Friend WithEvents mobjDataSet As DataSet
    Private mobjRowChanged As RowChangedHandler
    Private mobjRowUpdated As RowUpdatedHandler
    ''' <summary>
    ''' The connection is supplied by the caller or built in RunQuery. Dispose never touches it, so
    ''' whoever opened it must close it.
    ''' </summary>
    Friend WithEvents mobjConnection As OleDbConnection

    Public Sub New()

    End Sub
    ''' <summary>
    ''' Runs the query right away, so QueryResult is filled as soon as the object exists.
    ''' </summary>
    Public Sub New(ByVal strQuerySource As String, ByVal strConnectionString As String, ByVal strQueryName As String, Optional ByVal strSortExpression As String = "")
        RunQuery(strQuerySource, strConnectionString, strQueryName, strSortExpression)
    End Sub
    ''' <summary>
    ''' Shares an open connection, as OpenConnection returns. Each RunAdapter call on this object
    ''' then reuses it.
    ''' </summary>
    Public Sub New(ByVal objConnection As OleDbConnection)
        mobjConnection = objConnection
    End Sub
    ''' <summary>
    ''' Releases only the query objects and sets them to Nothing. This makes a second call harmless,
    ''' and RunAdapter relies on that to clear the previous query.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose

        If Not mobjDataAdapter Is Nothing Then mobjDataAdapter.Dispose()
        If Not mobjDataSet Is Nothing Then mobjDataSet.Dispose()
        If Not mobjCommandBuilder Is Nothing Then mobjCommandBuilder.Dispose()

        mobjDataAdapter = Nothing
        mobjDataSet = Nothing
        mobjCommandBuilder = Nothing

    End Sub
    Private mobjCommandBuilder As OleDbCommandBuilder

    ''' <summary>
    ''' Opens the Jet database at strPath.
    ''' </summary>
    Public Shared Function OpenConnection(ByVal strPath As String, ByVal strPassword As String) As OleDbConnection
        ' Builds a Jet 4.0 OLE DB connection string from the file path and database password and
        ' opens it at once. An open failure surfaces as an exception to the caller.
        Dim objConnection As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strPath & ";Jet OLEDB:Database Password=" & strPassword)
        objConnection.Open()
        Return objConnection
    End Function

    Public Sub RunQuery(ByVal strQuerySource As String, ByVal strConnectionString As String, ByVal strQueryName As String, Optional ByVal strSortExpression As String = "")
        mobjConnection = New OleDbConnection(strConnectionString)
        RunAdapter(strQuerySource, strQueryName)
        ' An empty sort expression leaves the table view in its natural order. Otherwise the sort
        ' is set on the default view of the table named strQueryName.
        If strSortExpression <> "" Then mobjDataSet.Tables(strQueryName).DefaultView.Sort = strSortExpression
    End Sub

    ''' <summary>
    ''' Fills a fresh DataSet with the rows of strSQL, ready for RunUpdate to write back.
    ''' </summary>
    Public Sub RunAdapter(ByVal strSQL As String, ByVal strTableName As String)
        ' Throws away the previous query's adapter, DataSet and builder, so after this call only
        ' the new query's rows can be written back.
        Dispose()
        mobjDataSet = New DataSet
        mobjDataAdapter = New OleDbDataAdapter(strSQL, mobjConnection)
        ' The command builder produces the INSERT, UPDATE and DELETE commands that the adapter's
        ' Update uses in RunUpdate.
        mobjCommandBuilder = New OleDbCommandBuilder(mobjDataAdapter)
        mobjDataAdapter.Fill(mobjDataSet, strTableName)
    End Sub

    Public ReadOnly Property QueryResult() As DataSet
        Get
            Return mobjDataSet
        End Get
    End Property

    Public Sub RunUpdate()
        ' Writes back the first table only. Each RunAdapter fills one named table into a fresh
        ' DataSet, so that is the table just queried. It must run before the next RunAdapter,
        ' which disposes this adapter.
        mobjDataAdapter.Update(mobjDataSet.Tables(0))
    End Sub
End Class
