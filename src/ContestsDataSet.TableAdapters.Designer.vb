Option Strict Off
Option Explicit On

Imports System.Data.Common

'''<summary>
'''Connection and commands of one table: its columns in the dataset's order, the first one its
'''key. The connection string is the named setting; the provider is the one the config file names
'''for that connection string.
'''</summary>
Public MustInherit Class TableAdapterBase
    Inherits Global.System.ComponentModel.Component

    Private _adapter As DbDataAdapter

    Private _clearBeforeFill As Boolean

    Private ReadOnly settingName As String

    Private ReadOnly tableName As String

    Private ReadOnly autoNumber As Boolean

    Private ReadOnly columns() As String

    Protected Sub New(ByVal settingName As String, ByVal tableName As String, ByVal autoNumber As Boolean, ByVal ParamArray columns() As String)
        MyBase.New
        Me.settingName = settingName
        Me.tableName = tableName
        Me.autoNumber = autoNumber
        Me.columns = columns
        Me.ClearBeforeFill = True
    End Sub

    Public Property ClearBeforeFill() As Boolean
        Get
            Return Me._clearBeforeFill
        End Get
        Set(ByVal value As Boolean)
            Me._clearBeforeFill = value
        End Set
    End Property

    Private ReadOnly Property Adapter() As DbDataAdapter
        Get
            If (Me._adapter Is Nothing) Then
                Me.InitAdapter()
            End If
            Return Me._adapter
        End Get
    End Property

    Private Sub InitAdapter()
        Dim setting As Global.System.Configuration.ConnectionStringSettings = Global.System.Configuration.ConfigurationManager.ConnectionStrings("LanveLin.My.MySettings." & Me.settingName)
        Dim factory As DbProviderFactory = DbProviderFactories.GetFactory(setting.ProviderName)
        Dim connection As DbConnection = factory.CreateConnection()
        connection.ConnectionString = CStr(My.Settings(Me.settingName))
        Dim key As String = "[" & Me.columns(0) & "] = ?"
        ' An AutoNumber key is left to the database on insert and never set on update.
        Dim data() As String = Me.columns.Skip(If(Me.autoNumber, 1, 0)).ToArray()
        Dim sets() As String = data.Select(Function(c) "[" & c & "] = ?").ToArray()
        Dim marks() As String = data.Select(Function(c) "?").ToArray()
        Me._adapter = factory.CreateDataAdapter()
        Me._adapter.SelectCommand = Me.NewCommand(factory, connection, "SELECT [" & String.Join("], [", Me.columns) & "] FROM [" & Me.tableName & "] ORDER BY [" & Me.columns(0) & "]")
        Me._adapter.InsertCommand = Me.NewCommand(factory, connection, "INSERT INTO [" & Me.tableName & "] ([" & String.Join("], [", data) & "]) VALUES (" & String.Join(", ", marks) & ")", data)
        Me._adapter.UpdateCommand = Me.NewCommand(factory, connection, "UPDATE [" & Me.tableName & "] SET " & String.Join(", ", sets) & " WHERE " & key, data, Me.columns(0))
        Me._adapter.DeleteCommand = Me.NewCommand(factory, connection, "DELETE FROM [" & Me.tableName & "] WHERE " & key, New String() {}, Me.columns(0))
    End Sub

    ''' <summary>
    ''' The parameters take the current values of the given columns, then the original value of
    ''' the key column when one is given.
    ''' </summary>
    Private Function NewCommand(ByVal factory As DbProviderFactory, ByVal connection As DbConnection, ByVal text As String, Optional ByVal current() As String = Nothing, Optional ByVal originalKey As String = Nothing) As DbCommand
        Dim command As DbCommand = factory.CreateCommand()
        command.Connection = connection
        command.CommandText = text
        If current IsNot Nothing Then
            For Each column As String In current
                command.Parameters.Add(Me.NewParameter(factory, column, Global.System.Data.DataRowVersion.Current))
            Next
        End If
        If originalKey IsNot Nothing Then
            command.Parameters.Add(Me.NewParameter(factory, originalKey, Global.System.Data.DataRowVersion.Original))
        End If
        Return command
    End Function

    Private Function NewParameter(ByVal factory As DbProviderFactory, ByVal column As String, ByVal version As Global.System.Data.DataRowVersion) As DbParameter
        Dim parameter As DbParameter = factory.CreateParameter()
        parameter.ParameterName = If(version = Global.System.Data.DataRowVersion.Original, "Original_", "") & column.Replace(" ", "_")
        parameter.SourceColumn = column
        parameter.SourceVersion = version
        Return parameter
    End Function

    ''' <summary>
    ''' Rows come in key order, so a row just added comes last.
    ''' </summary>
    Public Overridable Function Fill(ByVal dataTable As Global.System.Data.DataTable) As Integer
        If (Me.ClearBeforeFill = True) Then
            dataTable.Clear()
        End If
        Return Me.Adapter.Fill(dataTable)
    End Function

    Public Overridable Function Update(ByVal dataTable As Global.System.Data.DataTable) As Integer
        Return Me.Adapter.Update(dataTable)
    End Function
End Class

Namespace ContestsDataSetTableAdapters

    Partial Public Class ContestsTableAdapter
        Inherits TableAdapterBase

        Public Sub New()
            MyBase.New("LanveLinConnectionString", "Contests", False, "Year", "City", "Semifinal Date", "Final Date", "Venue", "Presenters", "Final Act")
        End Sub
    End Class

    Partial Public Class ArtistsTableAdapter
        Inherits TableAdapterBase

        Public Sub New()
            MyBase.New("LanveLinConnectionString", "Artists", True, "ID", "Last Name", "First Name")
        End Sub
    End Class

    Partial Public Class CountriesTableAdapter
        Inherits TableAdapterBase

        Public Sub New()
            MyBase.New("LanveLinConnectionString", "Countries", False, "Country Name")
        End Sub
    End Class

    Partial Public Class MainEntriesTableAdapter
        Inherits TableAdapterBase

        Public Sub New()
            MyBase.New("LanveLinConnectionString", "MainEntries", True, "ID", "Year", "Position", "Country", "SongTitle", "Points", "TypeID", "ArtistID", "ComposerID", "LyricistID", "Notes", "PositionSemiFinal", "PointsSemiFinal", "PlaceAppearSemi", "PlaceAppearFinal", "Picture 1", "Picture 2", "Picture 3", "Picture 4", "Picture 5", "Sound", "Video")
        End Sub
    End Class

    Partial Public Class MultimediaTableAdapter
        Inherits TableAdapterBase

        Public Sub New()
            MyBase.New("LanveLinConnectionString", "Multimedia", True, "ID", "Country", "ContestYear", "Link", "StartTime", "Duration", "Description", "Type")
        End Sub
    End Class

    '''<summary>
    '''The adapters of the dataset's tables, as the designers join them.
    '''</summary>
    Partial Public Class TableAdapterManager
        Inherits Global.System.ComponentModel.Component

        Public Property UpdateOrder As UpdateOrderOption

        Public Property ContestsTableAdapter As ContestsTableAdapter

        Public Property ArtistsTableAdapter As ArtistsTableAdapter

        Public Property CountriesTableAdapter As CountriesTableAdapter

        Public Property MainEntriesTableAdapter As MainEntriesTableAdapter

        Public Property MultimediaTableAdapter As MultimediaTableAdapter

        Public Property BackupDataSetBeforeUpdate As Boolean

        Public Enum UpdateOrderOption
            InsertUpdateDelete = 0
            UpdateInsertDelete = 1
        End Enum
    End Class
End Namespace

Namespace LanveLin3DataSetTableAdapters

    '''<summary>
    '''The entries of a database of version 3, read by Tools > Update from 3.
    '''</summary>
    Partial Public Class MainEntriesTableAdapter
        Inherits TableAdapterBase

        Public Sub New()
            MyBase.New("LanveLin3ConnectionString", "MainEntries", True, "ID", "Year", "TypeID", "Position", "Country", "Song Title", "Artist ID", "Composer ID", "LyricistID", "Points", "Picture 1", "Picture 2", "Picture 3", "Picture 4", "Picture 5", "Sound", "Video", "Notes")
        End Sub
    End Class
End Namespace
