Imports System.Security.Cryptography
Imports System.IO
Public Class Form2

    ''' <summary>
    ''' Builds the user work folder tree under My Documents and shows the User folder path in
    ''' WorkDir; errors are skipped, so a folder that cannot be created does not stop the remaining
    ''' steps.
    ''' </summary>
    Public Sub initRes()

        On Error Resume Next

        ' PersonalDokumentenPfad über OS
        WorkDir.Text = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

        ' Each folder is created only when absent, parent before its subfolders, so repeated calls
        ' leave existing folders and their content untouched.
        If Not My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\") Then

            MkDir(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\")

        End If

        If Not My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\") Then

            MkDir(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\")

        End If

        If Not My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\Eclpb\") Then

            MkDir(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\Eclpb\")

        End If

        If Not My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\") Then

            MkDir(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\")

        End If

        ' The marker file in the program directory is written only when absent and holds a single
        ' line; it uses file number 1, which must be free at this point.
        If Not My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\File_ext") Then

            FileOpen(1, My.Application.Info.DirectoryPath & "\File_ext", OpenMode.Output)
            PrintLine(1, "OC_x64_Platform")
            FileClose(1)

        End If

    End Sub

    ''' <summary>
    ''' Hashes the file at path dn by streaming it, then shows the digest as uppercase hex in the
    ''' MD5 box.
    ''' </summary>
    Public Sub CalculateMD5(ByVal dn As String)

        On Error Resume Next

        Dim md5Provider As New MD5CryptoServiceProvider
        ' Lesen der Datei als Stream
        Dim MyFileStream As New FileStream(dn, FileMode.Open, FileAccess.Read, FileShare.Read)
        ' Berechnen des Hashs 
        md5Provider.ComputeHash(MyFileStream)
        ' Schliessen des Streams
        MyFileStream.Close()

        ' Datei Hash als Byte-Array
        Dim arrFileHash() As Byte = md5Provider.Hash

        ' Datei Hash als Hex-String
        Dim strHash As New System.Text.StringBuilder

        ' Each byte becomes two hex digits, for example 10 gives "0A", so the 16-byte MD5 digest
        ' yields 32 characters.
        For Each b As Byte In arrFileHash

            strHash.Append(String.Format("{0:X2}", b))

        Next

        MD5.Text = strHash.ToString

    End Sub

    ''' <summary>
    ''' Uses the same streaming approach with SHA-256, whose 32-byte digest becomes 64 hex
    ''' characters.
    ''' </summary>
    Public Sub CalculateSHA256(ByVal dn As String)

        On Error Resume Next

        Dim sha256Provider As New SHA256CryptoServiceProvider
        ' Lesen der Datei als Stream
        Dim MyFileStream As New FileStream(dn, FileMode.Open, FileAccess.Read, FileShare.Read)
        ' Berechnen des Hashs 
        sha256Provider.ComputeHash(MyFileStream)
        ' Schliessen des Streams
        MyFileStream.Close()

        ' Datei Hash als Byte-Array
        Dim arrFileHash() As Byte = sha256Provider.Hash

        ' Datei Hash als Hex-String
        Dim strHash As New System.Text.StringBuilder

        For Each b As Byte In arrFileHash

            strHash.Append(String.Format("{0:X2}", b))

        Next

        ' Writes to the same MD5 box as CalculateMD5, so whichever method runs last decides what
        ' is shown.
        MD5.Text = strHash.ToString

    End Sub

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
