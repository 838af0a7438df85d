''' <summary>
''' Keeps one open object file and an optional object list, and lets the user edit the file one
''' object at a time. ComboBox1 holds one item per object, so its index is the file's object index;
''' each action that adds, removes or renames objects keeps the two in step. Choosing an item copies
''' that object's fields into the eleven text boxes under the filling flag, and typing in a box
''' parses the text and writes it straight back into the object. Most changes end by asking Form3 to
''' redraw the level.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' The object list: one group per object type, named by the type in decimal, with Name= and
    ''' an optional Image=. Nothing until one is loaded.
    ''' </summary>
    Friend ini As Rat234.IniFile
    Friend file As New SETFile
    Friend loaded As Boolean = False
    ' Set while the boxes are filled from the selected object, so that filling them writes nothing
    ' back into it.
    Dim filling As Boolean = False

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Form3's InitializeComponent fires its handlers, which must still see loaded = False.
        Form3.Show(Me)
        ' Puts Form3 just past Form1's right edge, level with its top.
        Form3.Location = New Point(Right, Top)
    End Sub

    ''' <summary>
    ''' The group is looked up by the type in decimal, so type 12 reads group "12"; it is Nothing
    ''' where the list has no such group.
    ''' </summary>
    Friend Function GetItemProperties(ByVal type As Byte) As Rat234.IniFile.Group
        Return ini(CStr(type))
    End Function

    ''' <summary>
    ''' Succeeds exactly when CSng can convert the text, so "1.5" gives True and "ten" gives False.
    ''' </summary>
    Friend Function isFloat(ByVal text As String) As Boolean
        Try
            Dim value As Single = CSng(text)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Function ItemName(ByVal index As Integer) As String
        Dim type As Byte = file.GetObject(index).ObjectType
        ' Without a list the item shows the type number, so object 0 of type 12 reads "0: 12".
        If ini Is Nothing Then Return index & ": " & type
        ' Once a list is loaded, each object's type needs a group with a Name key, or this lookup
        ' gets Nothing and the call throws.
        Return index & ": " & GetItemProperties(type).GetValue("Name").Value
    End Function

    ''' <summary>
    ''' One item per object, so that ComboBox1's index is the file's object index.
    ''' </summary>
    Private Sub FillList()
        ComboBox1.Items.Clear()
        For i As Integer = 0 To file.Count - 1
            ComboBox1.Items.Add(ItemName(i))
        Next
    End Sub

    Friend Sub OpenFile(ByVal filename As String)
        ' Replaces the whole file, so the old objects and their list items are dropped before the
        ' list is rebuilt.
        file = New SETFile(filename)
        FillList()
        loaded = True
        ' Setting the index raises SelectedIndexChanged, which fills the boxes and redraws; an
        ' empty file leaves nothing selected.
        If file.Count > 0 Then ComboBox1.SelectedIndex = 0
        Form3.DrawLevel()
    End Sub

    Friend Sub LoadObjectList(ByVal filename As String)
        ' The selection is saved first because FillList clears the items, and restoring it
        ' afterwards refills the boxes from the same object.
        Dim index As Integer = ComboBox1.SelectedIndex
        ini = New Rat234.IniFile(filename)
        FillList()
        ComboBox1.SelectedIndex = index
        Form3.DrawLevel()
    End Sub

    Friend Sub ImportFile(ByVal filename As String)
        ' Every group is read before any is added, so a group that throws leaves the file as it was.
        Dim objs As New List(Of SETFile.[Object])
        For Each group As Rat234.IniFile.Group In New Rat234.IniFile(filename).Groups
            objs.Add(New SETFile.[Object](group))
        Next
        ' Each object is added with its own list item, so the new items take the file's new last
        ' indexes.
        For Each obj As SETFile.[Object] In objs
            file.AddObject(obj)
            ComboBox1.Items.Add(ItemName(file.Count - 1))
        Next
        Form3.DrawLevel()
    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then OpenFile(OpenFileDialog1.FileName)
    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then file.Save(SaveFileDialog1.FileName)
    End Sub

    Private Sub ObjectListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ObjectListToolStripMenuItem.Click
        If OpenFileDialog2.ShowDialog() = DialogResult.OK Then LoadObjectList(OpenFileDialog2.FileName)
    End Sub

    Private Sub ImportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportToolStripMenuItem.Click
        If OpenFileDialog2.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' A value that doesn't fit its field throws in SETFile.[Object]'s constructor.
        Try
            ImportFile(OpenFileDialog2.FileName)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' The index is -1 when nothing is selected, and then the boxes keep their old text.
        If ComboBox1.SelectedIndex <> -1 Then
            Dim obj As SETFile.[Object] = file.GetObject(ComboBox1.SelectedIndex)
            filling = True
            ' Each assignment raises TextChanged, which sees filling set and only turns the box
            ' white; this also clears any salmon left from the last object.
            TextBox1.Text = obj.ObjectType
            TextBox2.Text = obj.UnusedByte
            TextBox3.Text = obj.XRotation
            TextBox4.Text = obj.YRotation
            TextBox5.Text = obj.ZRotation
            TextBox6.Text = obj.XPosition
            TextBox7.Text = obj.YPosition
            TextBox8.Text = obj.ZPosition
            TextBox9.Text = obj.Miscellaneous1
            TextBox10.Text = obj.Miscellaneous2
            TextBox11.Text = obj.Miscellaneous3
            filling = False
        End If
        Form3.DrawLevel()
    End Sub

    Private Sub TextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged, TextBox3.TextChanged, TextBox4.TextChanged, TextBox5.TextChanged, TextBox6.TextChanged, TextBox7.TextChanged, TextBox8.TextChanged, TextBox9.TextChanged, TextBox10.TextChanged, TextBox11.TextChanged
        ' With nothing selected there is no object to write, so the text is left as it is.
        If filling = True Or ComboBox1.SelectedIndex = -1 Then
            sender.BackColor = Color.White
            Exit Sub
        End If
        Dim obj As SETFile.[Object] = file.GetObject(ComboBox1.SelectedIndex)
        ' Text that is no value of the field's type only turns the box salmon, and the object keeps
        ' its last valid value, as Form3's camera boxes do.
        Try
            ' The first case that is True picks the field for this box; CByte and CUShort throw on
            ' text outside their range, so "70000" in a rotation box fails because it is over
            ' 65535.
            Select Case True
                Case sender Is TextBox1 : obj.ObjectType = CByte(sender.Text)
                Case sender Is TextBox2 : obj.UnusedByte = CByte(sender.Text)
                Case sender Is TextBox3 : obj.XRotation = CUShort(sender.Text)
                Case sender Is TextBox4 : obj.YRotation = CUShort(sender.Text)
                Case sender Is TextBox5 : obj.ZRotation = CUShort(sender.Text)
                Case sender Is TextBox6 : obj.XPosition = CSng(sender.Text)
                Case sender Is TextBox7 : obj.YPosition = CSng(sender.Text)
                Case sender Is TextBox8 : obj.ZPosition = CSng(sender.Text)
                Case sender Is TextBox9 : obj.Miscellaneous1 = CSng(sender.Text)
                Case sender Is TextBox10 : obj.Miscellaneous2 = CSng(sender.Text)
                Case sender Is TextBox11 : obj.Miscellaneous3 = CSng(sender.Text)
            End Select
        Catch ex As Exception
            sender.BackColor = Color.Salmon
            Exit Sub
        End Try
        sender.BackColor = Color.White
        ' Only the type changes an item's name, so only TextBox1 renames the selected item.
        If sender Is TextBox1 Then ComboBox1.Items(ComboBox1.SelectedIndex) = ItemName(ComboBox1.SelectedIndex)
        Form3.DrawLevel()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        file.AddObject()
        ComboBox1.Items.Add(ItemName(file.Count - 1))
        ' Selecting the new object fills the boxes and redraws through SelectedIndexChanged.
        ComboBox1.SelectedIndex = file.Count - 1
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim index As Integer = ComboBox1.SelectedIndex
        If index = -1 Then Exit Sub
        file.RemoveObject(index)
        ' Objects after the removed one move down an index, so the whole list is rebuilt to keep
        ' each item's index prefix right.
        FillList()
        ' Keeps the same index, or the new last one when the last object was removed; removing the
        ' only object gives Min(0, -1) = -1, which clears the selection.
        ComboBox1.SelectedIndex = Math.Min(index, file.Count - 1)
        Form3.DrawLevel()
    End Sub
End Class
