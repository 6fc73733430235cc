''' <summary>
''' save RELEASE-FILE NAME=VALUE... sets the named properties of a new release and saves it;
''' show RELEASE-FILE reads it back and prints each property.
''' </summary>
Module Example
    Sub Main(ByVal args() As String)
        Dim formatter As New BinaryFormatter()
        If args.Length >= 2 AndAlso args(0) = "save" Then
            Dim release As New FirmwareRelease7890()
            ' Everything after the file path is taken as a NAME=VALUE pair; the value is all the
            ' text after the first '=', so "releaseNotes=a=b" stores "a=b".
            For Each pair As String In args.Skip(2)
                Dim name As String = pair.Split("="c)(0)
                Dim value As String = pair.Substring(name.Length + 1)
                Dim prop As Reflection.PropertyInfo = GetType(FirmwareRelease7890).GetProperty(name)
                ' For a byte-array property the value is a file path, and that file's contents are
                ' stored rather than the text.
                If prop.PropertyType Is GetType(Byte()) Then
                    prop.SetValue(release, File.ReadAllBytes(value))
                Else
                    ' Other types get the text converted to the property's type at run time, so a
                    ' Date property accepts a date string.
                    prop.SetValue(release, CTypeDynamic(value, prop.PropertyType))
                End If
            Next
            Using stream As FileStream = File.Create(args(1))
                formatter.Serialize(stream, release)
            End Using
        ElseIf args.Length = 2 AndAlso args(0) = "show" Then
            Dim release As FirmwareRelease7890
            Using stream As FileStream = File.OpenRead(args(1))
                release = CType(formatter.Deserialize(stream), FirmwareRelease7890)
            End Using
            For Each prop As Reflection.PropertyInfo In GetType(FirmwareRelease7890).GetProperties()
                Dim value As Object = prop.GetValue(release)
                If prop.PropertyType Is GetType(Byte()) Then
                    ' Byte arrays are printed as a size, so a two-byte FPGAbin shows "FPGAbin: 2
                    ' bytes" and an unset one shows "none".
                    value = If(value Is Nothing, "none", CType(value, Byte()).Length & " bytes")
                End If
                Console.WriteLine("{0}: {1}", prop.Name, value)
            Next
        Else
            Console.WriteLine("usage: save RELEASE-FILE NAME=VALUE... | show RELEASE-FILE")
        End If
    End Sub
End Module
