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
End Module
