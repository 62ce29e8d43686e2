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
    ''' no update check, in English, with no multimedia folders.
    ''' </summary>
    Friend Function Start() As MainWindow
        LanveLin.ES.WriteINI("Internal", "CheckOnStartup", "0", "settings.ini")
        LanveLin.ES.WriteINI("Internal", "Language", "English", "settings.ini")
        For Each Folder As String In {"Pictures", "Music", "Videos"}
            LanveLin.ES.WriteINI("Directories", Folder, "", "settings.ini")
        Next
        Dim Main As MainWindow = Forms.MainWindow
        Main.Show()
        Application.DoEvents()
        Return Main
    End Function

    ''' <summary>
    ''' Closes every window the test left open and disposes the program's forms, the dialogs that
    ''' were only hidden too, so that none is left to the finalizers.
    ''' </summary>
    Public Sub CloseAll()
        For Each Open As Form In Application.OpenForms.Cast(Of Form).ToList()
            Open.Close()
        Next
        ' Setting a default form to Nothing disposes it.
        For Each DefaultForm As Reflection.PropertyInfo In Forms.GetType().GetProperties().Where(Function(p) GetType(Form).IsAssignableFrom(p.PropertyType))
            DefaultForm.SetValue(Forms, Nothing)
        Next
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs the action while it answers the modal windows it opens: every message box with the
    ''' answer, every file dialog with the file name, and every other window once with OnForm, when
    ''' that returns True for it. Returns the texts of the message boxes.
    ''' </summary>
    Public Function Driving(ByVal Action As Action, Optional ByVal Answer As DialogResult = DialogResult.OK, Optional ByVal FileName As String = Nothing, Optional ByVal OnForm As Func(Of Form, Boolean) = Nothing) As List(Of String)
        Dim Texts As New List(Of String)
        Dim Handled As New HashSet(Of Form)
        Dim Clock As New Timer() With {.Interval = 50}
        AddHandler Clock.Tick, Sub()
                                   For Each Open As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If Handled.Contains(Open) Or Not Open.Visible Then Continue For
                                       If Open.GetType().Name = "MessageBoxForm" Then
                                           Texts.Add(String.Join(" ", Open.Controls.Cast(Of Control).Select(Function(c) c.Text)))
                                           Handled.Add(Open)
                                           Open.DialogResult = Answer
                                       ElseIf Open.GetType().Name = "DialogForm" And FileName IsNot Nothing Then
                                           ' A file dialog: the name goes into its editable box, then Open or Save.
                                           Handled.Add(Open)
                                           Dim Dialog As Form = Open
                                           Later(Dialog, Sub()
                                                             AllControls(Dialog).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = FileName
                                                             AllControls(Dialog).OfType(Of Button).First(Function(b) b.Text = "Open" Or b.Text = "Save").PerformClick()
                                                         End Sub)
                                       ElseIf OnForm IsNot Nothing AndAlso OnForm(Open) Then
                                           Handled.Add(Open)
                                       End If
                                   Next
                               End Sub
        Failure = Nothing
        Clock.Start()
        Try
            Action()
        Finally
            Clock.Dispose()
        End Try
        If Failure IsNot Nothing Then Throw New Exception("A step in a dialog failed", Failure)
        Return Texts
    End Function

    Private Failure As Exception

    ''' <summary>
    ''' Does the steps in a window that has just shown, from its message loop; a step that fails
    ''' closes the window, and Driving then fails with it.
    ''' </summary>
    Public Sub Later(ByVal Window As Form, ByVal Steps As Action)
        Window.BeginInvoke(Sub()
                               Try
                                   Steps()
                               Catch ex As Exception
                                   Failure = ex
                                   Window.Close()
                               End Try
                           End Sub)
    End Sub

    Private Function AllControls(ByVal Parent As Control) As IEnumerable(Of Control)
        Return Parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ''' <summary>
    ''' Raises a protected On... event method of a control, as the user's action would.
    ''' </summary>
    Public Sub Raise(ByVal Target As Object, ByVal Method As String, ByVal Args As EventArgs)
        Target.GetType().GetMethod(Method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Target, {Args})
        Application.DoEvents()
    End Sub
End Module

''' <summary>
''' Tests on the two-contest database, with the program started on it and closed after each test.
''' </summary>
Public MustInherit Class TwoContestsProgram
    Implements IDisposable

    Protected ReadOnly Main As MainWindow

    Protected Sub New()
        TestDatabase.Reset()
        TestDatabase.TwoContests()
        Main = TestProgram.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        TestProgram.CloseAll()
    End Sub
End Class
