<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Points the program's settings (Mono keeps them in the XDG folders) and its setting folder at a
''' temporary folder, so no test reads or overwrites the settings of the one who runs the tests.
''' </summary>
Friend Module TestHome
    Private ReadOnly Folder As String = Prepare()

    Private Function Prepare() As String
        Dim home As String = IO.Path.Combine(IO.Path.GetTempPath(), "MailAttachBooster.Tests." & Guid.NewGuid().ToString("N"))
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", IO.Path.Combine(home, "config"))
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", IO.Path.Combine(home, "data"))
        Return home
    End Function

    ''' <summary>Call before a test makes its first MainForm; returns the temporary folder.</summary>
    Friend Function Use() As String
        Return Folder
    End Function

    ''' <summary>Puts the mail servers' certificate in Mono's trust store here, so SSL to "localhost" validates.</summary>
    Friend Sub TrustMailServers()
        Dim trust As String = IO.Directory.CreateDirectory(IO.Path.Combine(Folder, "config", ".mono", "new-certs", "Trust")).FullName
        For Each file As String In IO.Directory.GetFiles(IO.Path.Combine(FormDriver.MailRoot, "..", "trust"))
            IO.File.Copy(file, IO.Path.Combine(trust, IO.Path.GetFileName(file)), True)
        Next
    End Sub
End Module
