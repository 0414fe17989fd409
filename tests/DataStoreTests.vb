Imports System.IO
Imports eBook

''' <summary>
''' Tests DataStore's shared state: the theData round trip through SaveConfig and LoadConfig,
''' LocateRecord's row lookup, and UpdateLocalDB after a row is deleted. Each test first assigns a
''' fresh data set from Entries(). xUnit disposes the class after each test, and Dispose deletes
''' theData.xml from the user's application data folder, so a later test's LoadConfig finds no saved
''' file.
''' </summary>
Public Class DataStoreTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        File.Delete(Path.Combine(Application.UserAppDataPath, "theData.xml"))
    End Sub

    ' An entry table and a settings table whose row 0 all entries share, as frmMain reads them.
    Private Shared Function Entries() As DataSet
        Dim data As New DataSet
        Dim table As DataTable = data.Tables.Add("entries")
        table.Columns.Add("name")
        table.Columns.Add("maker")
        ' The width column is typed Integer so that the round trip can check the column type as
        ' well as the text.
        table.Columns.Add("width", GetType(Integer))
        table.Rows.Add("one", "a", 128)
        table.Rows.Add("two", "a", 176)
        table.Rows.Add("three", "b", 320)
        data.Tables.Add("settings").Columns.Add("name")
        data.Tables("settings").Rows.Add("two")
        Return data
    End Function

    <Fact>
    Public Sub AKeptDataSetReadsBackEqual()
        DataStore.theData = Entries()
        DataStore.SaveConfig()
        DataStore.theData = Nothing
        DataStore.LoadConfig()
        ' GetXml writes no schema, so this checks only names, order and values; the next assert
        ' covers the column type.
        Assert.Equal(Entries().GetXml(), DataStore.theData.GetXml())
        Assert.Equal(GetType(Integer), DataStore.theData.Tables("entries").Columns("width").DataType)
    End Sub

    <Fact>
    Public Sub LoadConfigBeforeAnySaveLeavesTheDataEmpty()
        DataStore.theData = Entries()
        ' With no theData.xml present, LoadConfig is expected to replace the current data with an
        ' empty data set rather than keep it.
        DataStore.LoadConfig()
        Assert.Empty(DataStore.theData.Tables)
    End Sub

    <Fact>
    Public Sub LocateRecordGivesTheFirstMatchingRowOrMinusOne()
        DataStore.theData = Entries()
        ' Rows 0 and 1 both have maker "a"; the first match, row 0, is expected.
        Assert.Equal(0, DataStore.LocateRecord("entries", "maker", "a"))
        Assert.Equal(2, DataStore.LocateRecord("entries", "name", "three"))
        Assert.Equal(-1, DataStore.LocateRecord("entries", "name", "four"))
        Assert.Equal(-1, DataStore.LocateRecord("entries", "name", ""))
    End Sub

    ' As DeleteSelectedEntry does with the data LoadConfig read: the row is deleted, UpdateLocalDB
    ' keeps the data, and the loop's later row indices still hold.
    <Fact>
    Public Sub ADeletedEntryIsGoneAfterUpdateLocalDBAndAReload()
        DataStore.theData = Entries()
        DataStore.SaveConfig()
        DataStore.LoadConfig()
        DataStore.theData.Tables("entries").Rows(1).Delete()
        DataStore.UpdateLocalDB()
        Assert.Equal(-1, DataStore.LocateRecord("entries", "name", "two"))
        ' Before the reload, three still sits at index 2, so the deleted row keeps its slot; only
        ' after LoadConfig does three move up to 1.
        Assert.Equal(2, DataStore.LocateRecord("entries", "name", "three"))
        DataStore.LoadConfig()
        Assert.Equal(-1, DataStore.LocateRecord("entries", "name", "two"))
        Assert.Equal(1, DataStore.LocateRecord("entries", "name", "three"))
    End Sub
End Class
