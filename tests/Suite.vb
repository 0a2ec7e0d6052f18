' Shared helpers of the suite's tests: a scratch HOME with its own settings store, and the parts' executables from bin/.
Public Class Scratch
    Implements IDisposable

    Public Shared ReadOnly BinDir As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "bin"))
    Public Shared ReadOnly StubBin As String = Path.GetFullPath(Path.Combine(BinDir, "..", "stubs", "bin"))
    Public ReadOnly Home As String

    Public Sub New()
        Home = Path.Combine(Path.GetTempPath(), "ocx-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(User, "ZIP"))
    End Sub

    ''' <summary>MyDocuments\Operation Center x64 Platform\User (MyDocuments is HOME under Mono).</summary>
    Public ReadOnly Property User As String
        Get
            Return Path.Combine(Home, "Operation Center x64 Platform", "User")
        End Get
    End Property

    Private Function SectionFile(section As String) As String
        Return Path.Combine(Home, ".mono", "registry", "CurrentUser", "software", "vb and vba program settings", "operation center x64 platform", section.ToLowerInvariant(), "values.xml")
    End Function

    Public Sub SetSetting(section As String, key As String, value As String)
        Dim f As String = SectionFile(section)
        Dim doc As XDocument = If(File.Exists(f), XDocument.Load(f), New XDocument(New XElement("values")))
        doc.Root.Elements("value").Where(Function(v) String.Equals(v.@name, key, StringComparison.OrdinalIgnoreCase)).Remove()
        doc.Root.Add(New XElement("value", New XAttribute("name", key), New XAttribute("type", "string"), value))
        Directory.CreateDirectory(Path.GetDirectoryName(f))
        doc.Save(f)
    End Sub

    ''' <summary>The setting's value, or Nothing where it is not set.</summary>
    Public Function GetSetting(section As String, key As String) As String
        Dim f As String = SectionFile(section)
        If Not File.Exists(f) Then Return Nothing
        Dim v = XDocument.Load(f).Root.Elements("value").FirstOrDefault(Function(e) String.Equals(e.@name, key, StringComparison.OrdinalIgnoreCase))
        Return If(v Is Nothing, Nothing, v.Value)
    End Function

    ''' <summary>Starts bin/exe under Mono with this HOME; the caller waits or kills.</summary>
    Public Function Start(exe As String, Optional args As String = "") As Process
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(BinDir, exe) & """ " & args)
        psi.UseShellExecute = False
        psi.WorkingDirectory = Home
        psi.EnvironmentVariables("HOME") = Home
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        psi.EnvironmentVariables("PATH") = StubBin & ":" & Environment.GetEnvironmentVariable("PATH")
        Return Process.Start(psi)
    End Function

    ''' <summary>Runs bin/exe to its end (at most timeoutMs) and returns its exit code.</summary>
    Public Function Run(exe As String, Optional args As String = "", Optional timeoutMs As Integer = 60000) As Integer
        Using p As Process = Start(exe, args)
            If Not p.WaitForExit(timeoutMs) Then
                p.Kill()
                Throw New TimeoutException(exe & " " & args & " did not end")
            End If
            Return p.ExitCode
        End Using
    End Function

    ''' <summary>Waits until cond holds (polled every 200 ms) or timeoutMs passes.</summary>
    Public Shared Function WaitFor(cond As Func(Of Boolean), Optional timeoutMs As Integer = 30000) As Boolean
        Dim sw = Stopwatch.StartNew()
        Do
            If cond() Then Return True
            Threading.Thread.Sleep(200)
        Loop While sw.ElapsedMilliseconds < timeoutMs
        Return cond()
    End Function

    ''' <summary>The lines that the Windows-program stand-in logged (name and arguments).</summary>
    Public Function WindowsPrograms() As String
        Dim f As String = Path.Combine(Home, "windows-programs.log")
        Return If(File.Exists(f), File.ReadAllText(f), "")
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            Directory.Delete(Home, True)
        Catch
        End Try
    End Sub
End Class
