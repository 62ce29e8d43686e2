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
    ''' Starts the program's main window on the test database, as My.Application starts it, with
    ''' no update check.
    ''' </summary>
    Friend Function Start() As MainWindow
        LanveLin.ES.WriteINI("Internal", "CheckOnStartup", "0", "settings.ini")
        Dim Main As MainWindow = Forms.MainWindow
        Main.Show()
        Application.DoEvents()
        Return Main
    End Function

    ''' <summary>
    ''' Closes every window the test left open.
    ''' </summary>
    Public Sub CloseAll()
        For Each Open As Form In Application.OpenForms.Cast(Of Form).ToList()
            Open.Close()
        Next
        Application.DoEvents()
    End Sub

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
