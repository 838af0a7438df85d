Imports Xunit

''' <summary>
''' The main window's jobs through the My.Forms default instances, as the program joins them.
''' </summary>
Public Class Form1Tests
    ''' <summary>
    ''' These are the program's shared default instances, so state left by one test reaches the
    ''' next, and tests reset what they depend on.
    ''' </summary>
    Private ReadOnly form As Form1 = SETedit.My.MyProject.Forms.Form1
    Private ReadOnly preview As Form3 = SETedit.My.MyProject.Forms.Form3

    Public Sub New()
        form.Show()
    End Sub

    Private Shared Function TempFile(ByVal text As String) As String
        ' GetTempFileName creates an empty file, which the text then replaces.
        Dim path As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(path, text)
        Return path
    End Function

    ''' <summary>
    ''' Opens a file of objects of these types, the first at X = 10.
    ''' </summary>
    Private Sub OpenObjects(ByVal ParamArray types() As Byte)
        Dim file As New SETFile
        For Each type As Byte In types
            Dim obj As New SETFile.[Object]
            obj.ObjectType = type
            file.AddObject(obj)
        Next
        ' Object 0 gets X = 10 so tests can tell its fields from the zeros of the others.
        file.GetObject(0).XPosition = 10
        Dim path As String = IO.Path.GetTempFileName()
        ' The objects go through a saved file so that OpenFile reads them as the menu would.
        file.Save(path)
        form.OpenFile(path)
    End Sub

    Private Sub LoadList()
        ' Groups 0, 7 and 12 cover every type these tests use.
        form.LoadObjectList(TempFile("[0]" & vbLf & "Name=Ring" & vbLf & "[7]" & vbLf & "Name=Spring" & vbLf & "[12]" & vbLf & "Name=Rocket"))
    End Sub

    <Fact>
    Public Sub OpenSelectsTheFirstObjectAndFillsItsFields()
        OpenObjects(12, 7)
        Assert.True(form.loaded)
        Assert.Equal(2, form.ComboBox1.Items.Count)
        Assert.Equal(0, form.ComboBox1.SelectedIndex)
        ' Opening selected object 0, so its type and X fill the boxes; object 1 keeps X at 0.
        Assert.Equal("12", form.TextBox1.Text)
        Assert.Equal("10", form.TextBox6.Text)
        form.ComboBox1.SelectedIndex = 1
        Assert.Equal("7", form.TextBox1.Text)
        Assert.Equal("0", form.TextBox6.Text)
    End Sub

    <Fact>
    Public Sub AnEditedFieldIsSaved()
        OpenObjects(12, 7)
        ' The edit reaches the object as the text changes, so saving needs no further step.
        form.TextBox7.Text = "-42.5"
        Dim path As String = IO.Path.GetTempFileName()
        form.file.Save(path)
        Assert.Equal(-42.5!, New SETFile(path).GetObject(0).YPosition)
    End Sub

    <Fact>
    Public Sub InvalidTextKeepsTheLastValidValue()
        OpenObjects(12, 7)
        ' 70000 is over UShort's 65535 and "ten" is no number, so both writes throw and the fields
        ' keep 0 and 10.
        form.TextBox3.Text = "70000"
        form.TextBox6.Text = "ten"
        Assert.Equal(Color.Salmon, form.TextBox3.BackColor)
        Assert.Equal(Color.Salmon, form.TextBox6.BackColor)
        Assert.Equal(0, form.file.GetObject(0).XRotation)
        Assert.Equal(10.0!, form.file.GetObject(0).XPosition)
        form.ComboBox1.SelectedIndex = 1
        ' Reselecting fills the boxes under the filling flag, which turns them white.
        Assert.Equal(Color.White, form.TextBox3.BackColor)
        form.ComboBox1.SelectedIndex = 0
        form.TextBox6.Text = "11"
        Assert.Equal(Color.White, form.TextBox6.BackColor)
        Assert.Equal(11.0!, form.file.GetObject(0).XPosition)
    End Sub

    <Fact>
    Public Sub TheObjectListNamesTheItems()
        ' Cleared because another test may have left a list loaded.
        form.ini = Nothing
        OpenObjects(12, 7)
        Assert.Equal("0: 12", form.ComboBox1.Items(0))
        LoadList()
        ' Loading a list renames the items in place: type 12 becomes Rocket and type 7 Spring.
        Assert.Equal("0: Rocket", form.ComboBox1.Items(0))
        Assert.Equal("1: Spring", form.ComboBox1.Items(1))
        form.TextBox1.Text = "0"
        Assert.Equal("0: Ring", form.ComboBox1.Items(0))
    End Sub

    <Fact>
    Public Sub AddAndRemoveKeepTheItemsOnTheObjectIndexes()
        form.ini = Nothing
        OpenObjects(12, 7)
        form.Button1.PerformClick()
        Assert.Equal(3, form.file.Count)
        Assert.Equal(2, form.ComboBox1.SelectedIndex)
        form.ComboBox1.SelectedIndex = 0
        ' Removing index 0 of types 12, 7 and 0 rebuilds the list as "0: 7" and "1: 0", and Min(0,
        ' 1) keeps index 0, now the type 7 object.
        form.Button2.PerformClick()
        Assert.Equal(2, form.file.Count)
        Assert.Equal(New Object() {"0: 7", "1: 0"}, form.ComboBox1.Items.Cast(Of Object).ToArray())
        Assert.Equal("7", form.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub ImportAddsEachGroupInFileOrder()
        OpenObjects(12)
        ' The group names b and a play no part; the objects are appended in the file's order.
        form.ImportFile(TempFile("[b]" & vbLf & "ObjType=7" & vbLf & "ZPos=-3.5" & vbLf & "[a]" & vbLf & "ObjType=12" & vbLf & "XRot=500" & vbLf))
        Assert.Equal(3, form.file.Count)
        Assert.Equal(3, form.ComboBox1.Items.Count)
        Assert.Equal(7, form.file.GetObject(1).ObjectType)
        Assert.Equal(-3.5!, form.file.GetObject(1).ZPosition)
        ' A key the group leaves out keeps the field at 0.
        Assert.Equal(0.0!, form.file.GetObject(1).XPosition)
        Assert.Equal(500, form.file.GetObject(2).XRotation)
    End Sub

    <Fact>
    Public Sub ImportOfABadObjTypeLeavesTheFileAsItWas()
        OpenObjects(12)
        ' 300 is over Byte's 255, so the second group throws before any object is added, and the
        ' valid first group is not added either.
        Assert.Throws(Of OverflowException)(Sub() form.ImportFile(TempFile("[a]" & vbLf & "ObjType=7" & vbLf & "[b]" & vbLf & "ObjType=300" & vbLf)))
        Assert.Equal(1, form.file.Count)
        Assert.Equal(1, form.ComboBox1.Items.Count)
    End Sub

    <Fact>
    Public Sub RefocusMovesTheCameraToTheSelectedObject()
        LoadList()
        OpenObjects(12, 7)
        preview.Refocus()
        ' Opening selected object 0, which OpenObjects placed at X = 10.
        Assert.Equal(-40.0!, preview.camerax)
        Assert.Equal(-50.0!, preview.cameraz)
    End Sub

    <Fact>
    Public Sub ThePreviewStartsWhereItsCameraBoxesSay()
        ' A new Form3 runs its handlers during construction, and they need loaded to be False.
        form.loaded = False
        Using fresh As New Form3
            Assert.Equal(CSng(fresh.camx.Text), fresh.camerax)
            Assert.Equal(CSng(fresh.camy.Text), fresh.cameray)
            Assert.Equal(CSng(fresh.camz.Text), fresh.cameraz)
        End Using
    End Sub
End Class
