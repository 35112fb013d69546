''' <summary>
''' Holds plain data records for update entries (file versions, profiles, installers, mods and
''' shaders), most of them with an enabled flag that starts as True, and provides a shared MD5
''' helper that turns a file's contents into a lowercase hex string, the same text form as the
''' checksum_md5 fields.
''' </summary>
Public Class object_mcupdate_version
    ' версия файла
    'по умолчанию ВКЛЮЧЕНЫ
    Public enabled As Boolean = True
    Public file_version As Double
    Public file_name As String
    Public checksum_md5 As String
    Public release_type As String
End Class

Public Class object_mcupdate_profile
    Public enabled As Boolean = True
    Public profile_name As String
    Public profile_icon As String
    Public server_address As String
    ''' <summary>
    ''' These lists start empty rather than Nothing, so items can be added straight away.
    ''' </summary>
    Public mod_list As List(Of String) = New List(Of String)
    Public installer_list As List(Of String) = New List(Of String)
    Public shader_list As List(Of String) = New List(Of String)
End Class


Public Class object_mcupdate_installer
    Public enabled As Boolean = True

    Public checked As Boolean = False
    Public name_installer As String
    Public name_file As String
    Public name_file_args As String
    Public detect_file As String
    Public detect_file_version As String
    Public checksum_md5 As String
End Class

Public Class object_mcupdate_mod
    Public name_file As String
    Public name_mod As String
    Public checksum_md5 As String
End Class

Public Class object_mcupdate_shader
    Public enabled As Boolean = True
    Public name_file As String
    Public name_shader As String
    Public checksum_md5 As String
End Class
Public Class md5_shared
    ''' <summary>
    ''' Hashes the file's bytes from the start and returns the digest as text typed as Object; 16
    ''' MD5 bytes give 32 hex characters.
    ''' </summary>
    Public Shared Function md5_calc(ByVal file_name As String) As Object
        Dim md5Provider As System.Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create()
        Dim hash As Byte()
        Dim fileStream As System.IO.FileStream = System.IO.File.OpenRead(file_name)
        fileStream.Position = 0
        hash = md5Provider.ComputeHash(fileStream)
        Dim filememhash As Object = PrintByteArray(hash)
        fileStream.Close()
        Return filememhash
    End Function
    Public Shared Function PrintByteArray(array As Byte()) As Object
        Dim i As Integer
        Dim s As String = ""
        For i = 0 To array.Length - 1
            ' X2 pads each byte to two uppercase hex digits, for example 10 becomes 0A, which
            ' ToLower later makes 0a.
            s += array(i).ToString("X2")
        Next
        Return s.ToLower
    End Function
End Class
