''' <summary>
''' Tests md5_shared: md5_calc hashes a temporary file's contents into lowercase hex, PrintByteArray
''' turns bytes 0, 10 and 255 into "00", "0a" and "ff", and a missing file raises
''' FileNotFoundException.
''' </summary>
Public Class md5_shared_tests
    <Fact>
    Public Sub md5_calc_gives_the_lists_lowercase_checksum()
        Dim file_name As String = System.IO.Path.GetTempFileName()
        System.IO.File.WriteAllText(file_name, "abc")
        Dim sum As String = md5_shared.md5_calc(file_name)
        ' Deleting before the assertion keeps a failed comparison from leaving the temporary file
        ' behind.
        System.IO.File.Delete(file_name)
        Assert.Equal("900150983cd24fb0d6963f7d28e17f72", sum)
    End Sub

    <Fact>
    Public Sub PrintByteArray_pads_each_byte_to_two_lowercase_digits()
        Dim hex As String = md5_shared.PrintByteArray(New Byte() {0, 10, 255})
        Assert.Equal("000aff", hex)
    End Sub

    <Fact>
    Public Sub md5_calc_of_a_missing_file_raises()
        ' A fresh GUID name in the temp folder gives a path with no file.
        Dim file_name As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), System.Guid.NewGuid().ToString())
        Assert.Throws(Of System.IO.FileNotFoundException)(Function() md5_shared.md5_calc(file_name))
    End Sub
End Class
