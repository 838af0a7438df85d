Imports Xunit

Public Class SETFileTests
    ''' <summary>
    ''' Sets every field to a distinct value, including the UShort limit 65535, a type above 127 and
    ''' negative and fractional floats, so a field written or read at the wrong place shows in the
    ''' round trip.
    ''' </summary>
    Private Shared Function Sample(ByVal type As Byte) As SETFile.[Object]
        Dim obj As New SETFile.[Object]
        obj.ObjectType = type
        obj.UnusedByte = 2
        obj.XRotation = 300
        obj.YRotation = 4000
        obj.ZRotation = 65535
        obj.XPosition = 1.5
        obj.YPosition = -2.25
        obj.ZPosition = 3000.125
        obj.Miscellaneous1 = 4
        obj.Miscellaneous2 = -5.5
        obj.Miscellaneous3 = 0.1
        Return obj
    End Function

    <Fact>
    Public Sub SavedObjectsOpenAgainWithEveryField()
        Dim file As New SETFile
        file.AddObject(Sample(12))
        file.AddObject(Sample(200))
        ' A default object checks that a slot of zeros also round-trips.
        file.AddObject()
        Dim path As String = IO.Path.GetTempFileName()
        file.Save(path)
        Dim opened As New SETFile(path)
        Assert.Equal(3, opened.Count)
        For i As Integer = 0 To 2
            ' Comparing each object's bytes covers every field at once.
            Assert.Equal(file.GetObject(i).GetBytes(), opened.GetObject(i).GetBytes())
        Next
        Assert.Equal(200, opened.GetObject(1).ObjectType)
        Assert.Equal(65535, opened.GetObject(1).ZRotation)
        Assert.Equal(-5.5!, opened.GetObject(1).Miscellaneous2)
    End Sub

    <Fact>
    Public Sub SaveWritesTheHeaderAndOneSlotPerObject()
        Dim file As New SETFile
        file.AddObject()
        file.AddObject()
        Dim path As String = IO.Path.GetTempFileName()
        file.Save(path)
        ' Two default objects give 96 bytes in all, so any change to the header or slot size
        ' changes this total.
        Assert.Equal(96L, New IO.FileInfo(path).Length)
    End Sub
End Class
