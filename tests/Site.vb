' Serves a copy of the site (src/ without its App_Data) through host/site on 127.0.0.1:8090.
<CollectionDefinition("site")>
Public Class SiteCollection
    Implements ICollectionFixture(Of Site)
End Class

''' <summary>
''' Shared through the "site" collection fixture, so the constructor resets and starts the server
''' and Dispose stops it.
''' </summary>
Public Class Site
    Implements IDisposable

    Public Const Url As String = "http://127.0.0.1:8090/DynForm.aspx"
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "dynform-test-site")

    Public ReadOnly Property DataFile As String
        Get
            ' The constructor deletes this App_Data folder, so the file is absent when the site
            ' first starts.
            Return Path.Combine(Folder, "App_Data", "DynForm.xml")
        End Get
    End Property

    Public Sub New()
        ' Copies src fresh into the temp folder and then removes App_Data from the copy.
        Run("rm -rf """ & Folder & """ && cp -r src """ & Folder & """ && rm -rf """ & Folder & "/App_Data""")
        Start()
    End Sub

    Public Sub Start()
        Run("host/site start """ & Folder & """ 8090")
    End Sub

    Public Sub [Stop]()
        Run("host/site stop """ & Folder & """ 8090")
    End Sub

    Private Shared Sub Run(command As String)
        Dim root As String = AppContext.BaseDirectory
        ' Walks up from the test binaries until a folder holding host/site is found, and runs
        ' commands from there.
        While Not File.Exists(Path.Combine(root, "host", "site"))
            root = Path.GetDirectoryName(root.TrimEnd("/"c))
        End While
        ' Escapes quotes so the command reaches bash -c as one argument.
        Dim bash As New Diagnostics.ProcessStartInfo("bash", "-c """ & command.Replace("""", "\""") & """")
        bash.WorkingDirectory = root
        bash.RedirectStandardOutput = True
        Using process As Diagnostics.Process = Diagnostics.Process.Start(bash)
            ' Draining output before waiting keeps a full pipe from blocking the child.
            process.StandardOutput.ReadToEnd()
            process.WaitForExit()
            ' A nonzero exit fails the calling test.
            Assert.Equal(0, process.ExitCode)
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        [Stop]()
    End Sub
End Class
