Imports System.IO

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program's database beside the tests: every test starts from the empty one of stubs/.
''' </summary>
Public Module TestDatabase
    Public ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory

    Public ReadOnly Property DatabasePath As String
        Get
            Return Path.Combine(Folder, "LanveLin.mdb")
        End Get
    End Property

    Public Sub Reset()
        File.Copy(Path.Combine(Folder, "empty.mdb"), DatabasePath, True)
    End Sub
End Module
