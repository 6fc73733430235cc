''' <summary>
''' Checks that FirmwareRelease7890 survives a BinaryFormatter round trip, and which names that
''' formatter writes. Saved serializes a release to a byte array that both tests use. The first test
''' fills every property, reads the bytes back into a copy and compares each value. The second reads
''' the bytes as ASCII text and looks for member names. The first test reaches the six parts'
''' properties by names built from three string tables, so entry i of each table must belong to the
''' same part as parts(i).
''' </summary>
Public Class FirmwareRelease7890Tests
    Private Shared Function Saved(ByVal release As FirmwareRelease7890) As Byte()
        Using stream As New MemoryStream()
            Call New BinaryFormatter().Serialize(stream, release)
            Return stream.ToArray()
        End Using
    End Function

    <Fact>
    Public Sub SavedReleaseReadsBackEveryPartUnderItsOwnProperty()
        Dim release As New FirmwareRelease7890()
        Dim parts() As String = {"FPGA", "MMON", "OHANA", "ALS", "ROMLDR", "UNITABLE"}
        Dim dateNames() As String = {"FPGADate", "MMONDate", "AppDate", "AlsDate", "BootDate", "UnitableDate"}
        Dim checksumNames() As String = {"FPGAChecksum", "MmonChecksum", "appChecksum", "alsChecksum", "BootChecksum", "UniChecksum"}
        For i As Integer = 0 To 5
            ' Property names are built from the part name, so for i = 2 this sets OHANAtag to
            ' "tag-OHANA" and OHANAbin to {2, 7}.
            CallByName(release, parts(i) & "tag", CallType.Let, "tag-" & parts(i))
            ' Each part gets a distinct date, from 2010-01-10 for i = 0 to 2010-06-15 for i = 5,
            ' so a value stored under the wrong property fails the check.
            CallByName(release, dateNames(i), CallType.Let, New Date(2010, i + 1, i + 10))
            CallByName(release, parts(i) & "bin", CallType.Let, New Byte() {CByte(i), 7})
            CallByName(release, checksumNames(i), CallType.Let, "cs-" & parts(i))
        Next
        release.ReleaseDate = New Date(2011, 12, 31)
        release.releaseNotes = "notes"

        Dim copy As FirmwareRelease7890 = CType(New BinaryFormatter().Deserialize(New MemoryStream(Saved(release))), FirmwareRelease7890)

        For i As Integer = 0 To 5
            Assert.Equal("tag-" & parts(i), CallByName(copy, parts(i) & "tag", CallType.Get))
            Assert.Equal(New Date(2010, i + 1, i + 10), CallByName(copy, dateNames(i), CallType.Get))
            Assert.Equal(New Byte() {CByte(i), 7}, CallByName(copy, parts(i) & "bin", CallType.Get))
            Assert.Equal("cs-" & parts(i), CallByName(copy, checksumNames(i), CallType.Get))
        Next
        Assert.Equal(New Date(2011, 12, 31), copy.ReleaseDate)
        Assert.Equal("notes", copy.releaseNotes)
    End Sub

    <Fact>
    Public Sub FormatterWritesThePrivateFieldNames()
        ' Field names are written into the stream as plain ASCII, so searching the decoded text
        ' for them works.
        Dim written As String = Text.Encoding.ASCII.GetString(Saved(New FirmwareRelease7890()))
        For Each name As String In {"tagFPGA", "tagMMON", "tagOHANA", "tagALS", "tagROMLDR", "tagUNITABLE",
                                    "PackageTimeStamp", "FpgaTimeStamp", "MMonTimeStamp", "AppTimeStamp", "AlsTimeStamp", "BootTimeStamp", "UnicodeTimeStamp",
                                    "binFPGA", "binMMON", "binOHANA", "binALS", "binROMLDR", "binUNITABLE",
                                    "csFPGA", "csApp", "csAls", "csBoot", "csUni", "csMmon", "relNotes"}
            Assert.Contains(name, written)
        Next
        ' UnitableDate is a property name, and its absence shows that property names are not
        ' written into the stream.
        Assert.DoesNotContain("UnitableDate", written)
    End Sub
End Class
