Imports System.IO

''' <summary>
''' Keeps theData, the entry table and the settings table whose row 0 all entries share, as XML
''' with its schema in the user's application data folder.
''' </summary>
Friend Module DataStore
    Public theData As New DataSet

    Private ReadOnly Property DataFile() As String
        Get
            Return Path.Combine(Application.UserAppDataPath, "theData.xml")
        End Get
    End Property

    ''' <summary>
    ''' Reads theData back from the user's folder. Before the first SaveConfig it stays empty.
    ''' The rows read count as unchanged, so that a deleted one stays in place, marked.
    ''' </summary>
    Public Sub LoadConfig()
        theData = New DataSet
        If File.Exists(DataFile) Then
            theData.ReadXml(DataFile, XmlReadMode.ReadSchema)
            theData.AcceptChanges()
        End If
    End Sub

    Public Sub SaveConfig()
        theData.WriteXml(DataFile, XmlWriteMode.WriteSchema)
    End Sub

    ''' <summary>
    ''' Keeps theData after rows are deleted or cleared. Deleted rows stay in place, marked, so
    ''' that the callers' row indices hold; they are not written.
    ''' </summary>
    Public Sub UpdateLocalDB()
        SaveConfig()
    End Sub

    ''' <summary>
    ''' The index of the first row whose column equals value; -1 when none does or value is empty.
    ''' </summary>
    Public Function LocateRecord(ByVal table As String, ByVal column As String, ByVal value As String) As Integer
        If String.IsNullOrEmpty(value) Then Return -1
        Dim rows As DataRowCollection = theData.Tables(table).Rows
        For i As Integer = 0 To rows.Count - 1
            If rows(i).RowState <> DataRowState.Deleted AndAlso rows(i)(column).ToString() = value Then Return i
        Next
        Return -1
    End Function
End Module
