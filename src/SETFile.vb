''' <summary>
''' Keeps an ordered list of 32-byte object records and moves them between memory and a binary file.
''' The file starts with a 32-byte header whose first four bytes hold the record count, followed by
''' one 32-byte record per object. The filename constructor reads this layout and Save writes it.
''' Each nested [Object] can be built from raw bytes, from an INI group or from zero defaults, and
''' its GetBytes returns the same byte layout. Positions in the list serve as the indices for
''' GetObject and RemoveObject.
''' </summary>
Public Class SETFile
    ''' <summary>
    ''' Save writes records in this list's order, and RemoveObject shifts every later index down by
    ''' one.
    ''' </summary>
    Private objs As New System.Collections.ObjectModel.Collection(Of [Object])

    Public Sub New()

    End Sub

    Public Sub New(ByVal filename As String)
        Dim file() As Byte = My.Computer.FileSystem.ReadAllBytes(filename)
        Dim obj(31) As Byte
        Dim i As UInteger
        ' file contains an UInt32 number of objects then 32-byte objects
        For i = 32 To BitConverter.ToUInt32(file, 0) * 32 Step 32
            ' The single obj buffer is reused for every record. This works because the [Object]
            ' constructor copies the values into its own fields rather than keeping the array.
            Array.Copy(file, i, obj, 0, 32)
            objs.Add(New [Object](obj))
        Next
    End Sub

    Public Sub AddObject()
        objs.Add(New [Object])
    End Sub

    Public Sub AddObject(ByVal obj As [Object])
        objs.Add(obj)
    End Sub

    Public Function GetObject(ByVal index As Integer) As [Object]
        ' Returns the stored instance itself, so changes made through its properties appear in the
        ' next Save.
        Return objs(index)
    End Function

    Public Sub RemoveObject(ByVal index As Integer)
        objs.RemoveAt(index)
    End Sub

    Public ReadOnly Property Count() As Integer
        Get
            Return objs.Count
        End Get
    End Property

    Public Sub Save(ByVal filename As String)
        ' The array has one header slot plus one slot per record. With two records the upper bound
        ' is (2+1)*32-1 = 95, giving a 96-byte array.
        Dim bytes((objs.Count + 1) * 32 - 1) As Byte
        ' Only the first four header bytes receive the Integer count, and the other 28 stay zero.
        BitConverter.GetBytes(objs.Count).CopyTo(bytes, 0)
        For i As Integer = 0 To objs.Count - 1
            ' Record i lands at offset (i+1)*32, after the header, which matches the offsets the
            ' reading constructor walks.
            objs(i).GetBytes().CopyTo(bytes, (i + 1) * 32)
        Next
        ' Passing False overwrites an existing file instead of appending to it.
        My.Computer.FileSystem.WriteAllBytes(filename, bytes, False)
    End Sub

    ''' <summary>
    ''' Represents one record whose fields map onto exactly 32 bytes.
    ''' </summary>
    Public Class [Object]
        Private objtype As Byte
        Private unused As Byte
        Private xrot As UInt16
        Private yrot As UInt16
        Private zrot As UInt16
        Private xpos As Single
        Private ypos As Single
        Private zpos As Single
        Private misc1 As Single
        Private misc2 As Single
        Private misc3 As Single

        Public Sub New()
            objtype = 0
            unused = 0
            xrot = 0
            yrot = 0
            zrot = 0
            xpos = 0
            ypos = 0
            zpos = 0
            misc1 = 0
            misc2 = 0
            misc3 = 0
        End Sub

        ''' <summary>
        ''' Reads each field at a fixed offset in the machine's byte order. The type is at 0 and the
        ''' unused byte at 1. The three 16-bit rotations fill 2–7, and the six Singles fill 8–31.
        ''' The array needs at least 32 entries or BitConverter throws.
        ''' </summary>
        Public Sub New(ByVal bytes() As Byte)
            objtype = bytes(0)
            unused = bytes(1)
            xrot = BitConverter.ToUInt16(bytes, 2)
            yrot = BitConverter.ToUInt16(bytes, 4)
            zrot = BitConverter.ToUInt16(bytes, 6)
            xpos = BitConverter.ToSingle(bytes, 8)
            ypos = BitConverter.ToSingle(bytes, 12)
            zpos = BitConverter.ToSingle(bytes, 16)
            misc1 = BitConverter.ToSingle(bytes, 20)
            misc2 = BitConverter.ToSingle(bytes, 24)
            misc3 = BitConverter.ToSingle(bytes, 28)
        End Sub

        Public Sub New(ByVal Group As Rat234.IniFile.Group)
            ' A missing key falls back to "0". A present value that is not numeric or does not fit
            ' the field, such as "300" for ObjType, makes the conversion throw. CSng parses using
            ' the current culture.
            objtype = CByte(Group.GetValueOrDefault("ObjType", "0"))
            unused = CByte(Group.GetValueOrDefault("Unused", "0"))
            xrot = CUShort(Group.GetValueOrDefault("XRot", "0"))
            yrot = CUShort(Group.GetValueOrDefault("YRot", "0"))
            zrot = CUShort(Group.GetValueOrDefault("ZRot", "0"))
            xpos = CSng(Group.GetValueOrDefault("XPos", "0"))
            ypos = CSng(Group.GetValueOrDefault("YPos", "0"))
            zpos = CSng(Group.GetValueOrDefault("ZPos", "0"))
            misc1 = CSng(Group.GetValueOrDefault("Misc1", "0"))
            misc2 = CSng(Group.GetValueOrDefault("Misc2", "0"))
            misc3 = CSng(Group.GetValueOrDefault("Misc3", "0"))
        End Sub

        Public Property ObjectType() As Byte
            Get
                Return objtype
            End Get
            Set(ByVal value As Byte)
                objtype = value
            End Set
        End Property

        Public Property UnusedByte() As Byte
            Get
                Return unused
            End Get
            Set(ByVal value As Byte)
                unused = value
            End Set
        End Property

        Public Property XRotation() As UInt16
            Get
                Return xrot
            End Get
            Set(ByVal value As UInt16)
                xrot = value
            End Set
        End Property

        Public Property YRotation() As UInt16
            Get
                Return yrot
            End Get
            Set(ByVal value As UInt16)
                yrot = value
            End Set
        End Property

        Public Property ZRotation() As UInt16
            Get
                Return zrot
            End Get
            Set(ByVal value As UInt16)
                zrot = value
            End Set
        End Property

        Public Property XPosition() As Single
            Get
                Return xpos
            End Get
            Set(ByVal value As Single)
                xpos = value
            End Set
        End Property

        Public Property YPosition() As Single
            Get
                Return ypos
            End Get
            Set(ByVal value As Single)
                ypos = value
            End Set
        End Property

        Public Property ZPosition() As Single
            Get
                Return zpos
            End Get
            Set(ByVal value As Single)
                zpos = value
            End Set
        End Property

        Public Property Miscellaneous1() As Single
            Get
                Return misc1
            End Get
            Set(ByVal value As Single)
                misc1 = value
            End Set
        End Property

        Public Property Miscellaneous2() As Single
            Get
                Return misc2
            End Get
            Set(ByVal value As Single)
                misc2 = value
            End Set
        End Property

        Public Property Miscellaneous3() As Single
            Get
                Return misc3
            End Get
            Set(ByVal value As Single)
                misc3 = value
            End Set
        End Property

        Public Function GetBytes() As Byte()
            ' Uses the same offsets as the byte constructor, so New [Object](x.GetBytes())
            ' reproduces x's field values.
            Dim bytes(31) As Byte
            bytes(0) = objtype
            bytes(1) = unused
            BitConverter.GetBytes(xrot).CopyTo(bytes, 2)
            BitConverter.GetBytes(yrot).CopyTo(bytes, 4)
            BitConverter.GetBytes(zrot).CopyTo(bytes, 6)
            BitConverter.GetBytes(xpos).CopyTo(bytes, 8)
            BitConverter.GetBytes(ypos).CopyTo(bytes, 12)
            BitConverter.GetBytes(zpos).CopyTo(bytes, 16)
            BitConverter.GetBytes(misc1).CopyTo(bytes, 20)
            BitConverter.GetBytes(misc2).CopyTo(bytes, 24)
            BitConverter.GetBytes(misc3).CopyTo(bytes, 28)
            Return bytes
        End Function
    End Class
End Class
