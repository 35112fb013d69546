' Checks downloaded mods against the checksums of an update list, as a launcher does.
Module example
    Sub Main(args As String())
        If args.Length = 0 Then
            Console.WriteLine("usage: example FILE CHECKSUM [FILE CHECKSUM]...")
            Return
        End If
        Dim mods As New List(Of object_mcupdate_mod)
        For i As Integer = 0 To args.Length - 2 Step 2
            mods.Add(New object_mcupdate_mod With {.name_file = args(i), .checksum_md5 = args(i + 1)})
        Next
        For Each entry As object_mcupdate_mod In mods
            Dim sum As String = md5_shared.md5_calc(entry.name_file)
            Console.WriteLine(entry.name_file & " " & sum & " " & If(sum = entry.checksum_md5, "ok", "changed"))
        Next
    End Sub
End Module
