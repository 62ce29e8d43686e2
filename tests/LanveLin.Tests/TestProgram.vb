Imports System.Windows.Forms

''' <summary>
''' The program's forms as a test drives them.
''' </summary>
Friend Module TestProgram

    Public ReadOnly Property Forms As LanveLin.My.MyProject.MyForms
        Get
            Return LanveLin.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' The program's main window with its data set, binding sources and table adapters, filled
    ''' from the test database.
    ''' </summary>
    Friend Function Window() As MainWindow
        Dim Main As MainWindow = Forms.MainWindow
        If Main.ContestsDataSet Is Nothing Then
            Main.ContestsDataSet = New ContestsDataSet()
            Main.ContestsTableAdapter = New ContestsDataSetTableAdapters.ContestsTableAdapter()
            Main.ArtistsTableAdapter = New ContestsDataSetTableAdapters.ArtistsTableAdapter()
            Main.CountriesTableAdapter = New ContestsDataSetTableAdapters.CountriesTableAdapter()
            Main.MainEntriesTableAdapter = New ContestsDataSetTableAdapters.MainEntriesTableAdapter()
            Main.MultimediaTableAdapter = New ContestsDataSetTableAdapters.MultimediaTableAdapter()
            Main.ContestsBindingSource = New BindingSource(Main.ContestsDataSet, "Contests")
            Main.ArtistsBindingSource = New BindingSource(Main.ContestsDataSet, "Artists")
            Main.CountriesBindingSource = New BindingSource(Main.ContestsDataSet, "Countries")
            Main.MainEntriesBindingSource = New BindingSource(Main.ContestsDataSet, "MainEntries")
            Main.MultimediaBindingSource = New BindingSource(Main.ContestsDataSet, "Multimedia")
        End If
        Main.ContestsTableAdapter.Fill(Main.ContestsDataSet.Contests)
        Main.ArtistsTableAdapter.Fill(Main.ContestsDataSet.Artists)
        Main.CountriesTableAdapter.Fill(Main.ContestsDataSet.Countries)
        Main.MainEntriesTableAdapter.Fill(Main.ContestsDataSet.MainEntries)
        Main.MultimediaTableAdapter.Fill(Main.ContestsDataSet.Multimedia)
        Return Main
    End Function

    ''' <summary>
    ''' Answers every message box that opens while the action runs, and returns their texts.
    ''' </summary>
    Public Function Answering(ByVal Answer As DialogResult, ByVal Action As Action) As List(Of String)
        Dim Texts As New List(Of String)
        Dim Clock As New Timer() With {.Interval = 50}
        AddHandler Clock.Tick, Sub()
                                   For Each Open As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If Open.GetType().Name = "MessageBoxForm" Then
                                           Texts.Add(String.Join(" ", Open.Controls.Cast(Of Control).Select(Function(c) c.Text)) & Open.Text)
                                           Open.DialogResult = Answer
                                       End If
                                   Next
                               End Sub
        Clock.Start()
        Try
            Action()
        Finally
            Clock.Stop()
        End Try
        Return Texts
    End Function
End Module
