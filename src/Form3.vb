''' <summary>
''' Draws a flat, scaled view of the level objects held by Form1 onto Panel1, using one of three
''' axis pairs chosen by the radio buttons. The camx, camy and camz boxes feed the camerax, cameray
''' and cameraz fields, and Refocus moves the camera by writing into those boxes. Each valid camera
''' edit, view change or clip-distance change ends in DrawLevel. Form3_Load must run before any
''' drawing, since it creates the Graphics object that DrawLevel paints with. Most handlers do
''' nothing until Form1.loaded is set.
''' </summary>
Public Class Form3
    ''' <summary>
    ''' Created once from Panel1 and drawn on directly, so each DrawLevel call clears and repaints
    ''' the whole panel.
    ''' </summary>
    Dim level As Graphics
    ''' <summary>
    ''' A screen position is (world - camera) * 4 pixels, so the camera fields mark the panel's
    ''' top-left corner, not its centre; with camerax = -50, world X = 0 lands at pixel 200.
    ''' </summary>
    Friend camerax As Single = -50
    Friend cameray As Single = 0
    Friend cameraz As Single = -50
    ''' <summary>
    ''' 0 draws X across and Z down, 1 draws X across and Y up, and 2 draws Z across and Y up; the
    ''' remaining axis is the one that clipdist filters on.
    ''' </summary>
    Dim mode As Byte
    ''' <summary>
    ''' Set for the length of DrawLevel so a Paint or redraw request that arrives mid-draw returns
    ''' at once instead of nesting.
    ''' </summary>
    Dim drawing As Boolean = False

    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        level = Panel1.CreateGraphics
    End Sub

    ''' <summary>
    ''' The Paint event's arguments are ignored, so the same routine also serves for direct calls
    ''' from the other handlers.
    ''' </summary>
    Friend Sub DrawLevel() Handles Panel1.Paint
        ' Or evaluates both sides, so this check is safe only because neither side has side
        ' effects.
        If Form1.ini Is Nothing = True Or drawing = True Then Exit Sub
        drawing = True
        Dim img As Bitmap
        level.Clear(Panel1.BackColor)
        For i As Integer = 0 To Form1.file.Count - 1
            ' An object type whose properties carry an "Image" value is drawn with that file; any
            ' other type falls back to the built-in unknown icon.
            If Form1.GetItemProperties(Form1.file.GetObject(i).ObjectType).ValueExists("Image") Then
                img = Image.FromFile(Form1.GetItemProperties(Form1.file.GetObject(i).ObjectType).GetValue("Image").Value)
            Else
                img = My.Resources.UnknownImg
            End If
            Select Case mode
                Case 0
                    ' Only objects strictly inside the slab around the camera are drawn; with
                    ' cameray = 0 and clipdist = 10, Y = 9.5 is drawn but Y = 10 is not.
                    If Form1.file.GetObject(i).YPosition < cameray + clipdist.Value And Form1.file.GetObject(i).YPosition > cameray - clipdist.Value Then
                        ' The icon is centred on the object; at X = 10 with camerax = -50 and a
                        ' 32-pixel icon, the left edge is (60 * 4) - 16 = 224.
                        level.DrawImage(img, (Form1.file.GetObject(i).XPosition - camerax) * 4 - img.Width / 2!, (Form1.file.GetObject(i).ZPosition - cameraz) * 4 - img.Height / 2!, img.Width, img.Height)
                        ' For these three types, Miscellaneous1 and Miscellaneous3 are read as a
                        ' target X and Z, and a green line joins the object to that target.
                        If (Form1.GetItemProperties(Form1.file.GetObject(i).ObjectType).GetValue("Name").Value.ToLower = "dash hoop" Or Form1.GetItemProperties(Form1.file.GetObject(i).ObjectType).GetValue("Name").Value.ToLower = "rocket" Or Form1.GetItemProperties(Form1.file.GetObject(i).ObjectType).GetValue("Name").Value.ToLower = "closed rocket pad") Then
                            level.DrawLine(Pens.Green, CInt((Form1.file.GetObject(i).XPosition - camerax) * 4), CInt((Form1.file.GetObject(i).ZPosition - cameraz) * 4), CInt((Form1.file.GetObject(i).Miscellaneous1 - camerax) * 4), CInt((Form1.file.GetObject(i).Miscellaneous3 - cameraz) * 4))
                        End If
                        ' The selection box index is matched directly against the file's object
                        ' index, so the two lists must keep the same order.
                        If i = Form1.ComboBox1.SelectedIndex Then
                            level.DrawRectangle(Pens.Yellow, (Form1.file.GetObject(i).XPosition - camerax) * 4 - img.Width / 2!, (Form1.file.GetObject(i).ZPosition - cameraz) * 4 - img.Height / 2!, img.Width, img.Height)
                        End If
                    End If
                Case 1
                    If Form1.file.GetObject(i).ZPosition < cameraz + clipdist.Value And Form1.file.GetObject(i).ZPosition > cameraz - clipdist.Value Then
                        ' Y is negated so that higher objects appear further up the panel; after
                        ' Refocus sets cameray to Y + 50, the object sits at -((Y - (Y + 50)) * 4)
                        ' = 200 pixels down.
                        level.DrawImage(img, (Form1.file.GetObject(i).XPosition - camerax) * 4 - img.Width / 2!, -((Form1.file.GetObject(i).YPosition - cameray) * 4) - img.Height / 2!, img.Width, img.Height)
                        If (Form1.GetItemProperties(Form1.file.GetObject(i).ObjectType).GetValue("Name").Value.ToLower = "dash hoop" Or Form1.GetItemProperties(Form1.file.GetObject(i).ObjectType).GetValue("Name").Value.ToLower = "rocket" Or Form1.GetItemProperties(Form1.file.GetObject(i).ObjectType).GetValue("Name").Value.ToLower = "closed rocket pad") Then
                            ' In this view the target is read from Miscellaneous1 as X and
                            ' Miscellaneous2 as Y.
                            level.DrawLine(Pens.Green, CInt((Form1.file.GetObject(i).XPosition - camerax) * 4), -CInt((Form1.file.GetObject(i).YPosition - cameray) * 4), CInt((Form1.file.GetObject(i).Miscellaneous1 - camerax) * 4), -CInt((Form1.file.GetObject(i).Miscellaneous2 - cameray) * 4))
                        End If
                        ' Draws a vertical green line from the object to Miscellaneous1 units
                        ' above it; a negative value makes the line point downward.
                        If Form1.GetItemProperties(Form1.file.GetObject(i).ObjectType).GetValue("Name").Value.ToLower = "falling spikeball" Then
                            level.DrawLine(Pens.Green, CInt((Form1.file.GetObject(i).XPosition - camerax) * 4), -CInt((Form1.file.GetObject(i).YPosition - cameray) * 4), CInt((Form1.file.GetObject(i).XPosition - camerax) * 4), -CInt((Form1.file.GetObject(i).YPosition + Form1.file.GetObject(i).Miscellaneous1 - cameray) * 4))
                        End If
                        If i = Form1.ComboBox1.SelectedIndex Then
                            level.DrawRectangle(Pens.Yellow, (Form1.file.GetObject(i).XPosition - camerax) * 4 - img.Width / 2!, -((Form1.file.GetObject(i).YPosition - cameray) * 4) - img.Height / 2!, img.Width, img.Height)
                        End If
                    End If
                Case 2
                    If Form1.file.GetObject(i).XPosition < camerax + clipdist.Value And Form1.file.GetObject(i).XPosition > camerax - clipdist.Value Then
                        level.DrawImage(img, (Form1.file.GetObject(i).ZPosition - cameraz) * 4 - img.Width / 2!, -((Form1.file.GetObject(i).YPosition - cameray) * 4) - img.Height / 2!, img.Width, img.Height)
                        If (Form1.GetItemProperties(Form1.file.GetObject(i).ObjectType).GetValue("Name").Value.ToLower = "dash hoop" Or Form1.GetItemProperties(Form1.file.GetObject(i).ObjectType).GetValue("Name").Value.ToLower = "rocket" Or Form1.GetItemProperties(Form1.file.GetObject(i).ObjectType).GetValue("Name").Value.ToLower = "closed rocket pad") Then
                            ' In the side view the same target is read from Miscellaneous3 as Z
                            ' and Miscellaneous2 as Y.
                            level.DrawLine(Pens.Green, CInt((Form1.file.GetObject(i).ZPosition - cameraz) * 4), -CInt((Form1.file.GetObject(i).YPosition - cameray) * 4), CInt((Form1.file.GetObject(i).Miscellaneous3 - cameraz) * 4), -CInt((Form1.file.GetObject(i).Miscellaneous2 - cameray) * 4))
                        End If
                        If Form1.GetItemProperties(Form1.file.GetObject(i).ObjectType).GetValue("Name").Value.ToLower = "falling spikeball" Then
                            level.DrawLine(Pens.Green, CInt((Form1.file.GetObject(i).ZPosition - cameraz) * 4), -CInt((Form1.file.GetObject(i).YPosition - cameray) * 4), CInt((Form1.file.GetObject(i).ZPosition - cameraz) * 4), -CInt((Form1.file.GetObject(i).YPosition + Form1.file.GetObject(i).Miscellaneous1 - cameray) * 4))
                        End If
                        If i = Form1.ComboBox1.SelectedIndex Then
                            level.DrawRectangle(Pens.Yellow, (Form1.file.GetObject(i).ZPosition - cameraz) * 4 - img.Width / 2!, -((Form1.file.GetObject(i).YPosition - cameray) * 4) - img.Height / 2!, img.Width, img.Height)
                        End If
                    End If
            End Select
            ' An icon loaded from its file holds the file and GDI memory until it is disposed.
            If Form1.GetItemProperties(Form1.file.GetObject(i).ObjectType).ValueExists("Image") Then img.Dispose()
        Next
        drawing = False
    End Sub
    ''' <summary>
    ''' Places the selected object 50 units right of and below the camera corner in the current
    ''' view, which is 200 pixels into the panel. Each text assignment fires its TextChanged
    ''' handler, so up to three redraws follow.
    ''' </summary>
    Friend Sub Refocus() Handles Button1.Click
        If Form1.loaded = False Then Exit Sub
        Select Case mode
            Case 0
                camx.Text = Form1.file.GetObject(Form1.ComboBox1.SelectedIndex).XPosition - 50
                camy.Text = Form1.file.GetObject(Form1.ComboBox1.SelectedIndex).YPosition
                camz.Text = Form1.file.GetObject(Form1.ComboBox1.SelectedIndex).ZPosition - 50
            Case 1
                camx.Text = Form1.file.GetObject(Form1.ComboBox1.SelectedIndex).XPosition - 50
                camy.Text = Form1.file.GetObject(Form1.ComboBox1.SelectedIndex).YPosition + 50
                camz.Text = Form1.file.GetObject(Form1.ComboBox1.SelectedIndex).ZPosition
            Case 2
                camx.Text = Form1.file.GetObject(Form1.ComboBox1.SelectedIndex).XPosition
                camy.Text = Form1.file.GetObject(Form1.ComboBox1.SelectedIndex).YPosition + 50
                camz.Text = Form1.file.GetObject(Form1.ComboBox1.SelectedIndex).ZPosition - 50
        End Select
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both the button losing the check and the one gaining it, so a single
    ''' switch can redraw twice; the mode always comes from whichever button is currently checked.
    ''' </summary>
    Private Sub RadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged, RadioButton3.CheckedChanged
        If Form1.loaded = False Then Exit Sub
        If RadioButton1.Checked = True Then
            mode = 0
        ElseIf RadioButton2.Checked = True Then
            mode = 1
        Else
            mode = 2
        End If
        DrawLevel()
    End Sub

    Private Sub camx_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles camx.KeyDown
        ' Up and Down step by 1 and Page Up and Page Down step by 100; the new text then goes
        ' through camx_TextChanged, which updates the camera and redraws.
        Select Case e.KeyCode
            Case Keys.Up
                If Form1.isFloat(camx.Text) Then camx.Text = CSng(camx.Text) + 1
            Case Keys.Down
                If Form1.isFloat(camx.Text) Then camx.Text = CSng(camx.Text) - 1
            Case Keys.PageUp
                If Form1.isFloat(camx.Text) Then camx.Text = CSng(camx.Text) + 100
            Case Keys.PageDown
                If Form1.isFloat(camx.Text) Then camx.Text = CSng(camx.Text) - 100
        End Select
    End Sub

    ''' <summary>
    ''' Text that does not parse turns the box salmon and leaves camerax at its last valid value, so
    ''' the view does not change until the text becomes a number again.
    ''' </summary>
    Private Sub camx_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles camx.TextChanged
        If Form1.loaded = False Then Exit Sub
        If Form1.isFloat(camx.Text) = True Then
            camx.BackColor = Color.White
            camerax = CSng(camx.Text)
            DrawLevel()
        Else
            camx.BackColor = Color.Salmon
        End If
    End Sub

    ''' <summary>
    ''' Uses the same steps as camx, applied to the vertical camera coordinate.
    ''' </summary>
    Private Sub camy_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles camy.KeyDown
        Select Case e.KeyCode
            Case Keys.Up
                If Form1.isFloat(camy.Text) Then camy.Text = CSng(camy.Text) + 1
            Case Keys.Down
                If Form1.isFloat(camy.Text) Then camy.Text = CSng(camy.Text) - 1
            Case Keys.PageUp
                If Form1.isFloat(camy.Text) Then camy.Text = CSng(camy.Text) + 100
            Case Keys.PageDown
                If Form1.isFloat(camy.Text) Then camy.Text = CSng(camy.Text) - 100
        End Select
    End Sub

    ''' <summary>
    ''' Uses the same validation and colouring as camx_TextChanged, but updates cameray.
    ''' </summary>
    Private Sub camy_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles camy.TextChanged
        If Form1.loaded = False Then Exit Sub
        If Form1.isFloat(camy.Text) = True Then
            camy.BackColor = Color.White
            cameray = CSng(camy.Text)
            DrawLevel()
        Else
            camy.BackColor = Color.Salmon
        End If
    End Sub

    ''' <summary>
    ''' Uses the same steps as camx, applied to the Z camera coordinate.
    ''' </summary>
    Private Sub camz_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles camz.KeyDown
        Select Case e.KeyCode
            Case Keys.Up
                If Form1.isFloat(camz.Text) Then camz.Text = CSng(camz.Text) + 1
            Case Keys.Down
                If Form1.isFloat(camz.Text) Then camz.Text = CSng(camz.Text) - 1
            Case Keys.PageUp
                If Form1.isFloat(camz.Text) Then camz.Text = CSng(camz.Text) + 100
            Case Keys.PageDown
                If Form1.isFloat(camz.Text) Then camz.Text = CSng(camz.Text) - 100
        End Select
    End Sub

    ''' <summary>
    ''' Uses the same validation as camx_TextChanged; a valid value updates cameraz and redraws.
    ''' </summary>
    Private Sub camz_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles camz.TextChanged
        If Form1.loaded = False Then Exit Sub
        If Form1.isFloat(camz.Text) = True Then
            camz.BackColor = Color.White
            cameraz = CSng(camz.Text)
            DrawLevel()
        Else
            camz.BackColor = Color.Salmon
        End If
    End Sub

    ''' <summary>
    ''' Widening or narrowing the slab changes which objects pass the filter, so the view is
    ''' redrawn.
    ''' </summary>
    Private Sub clipdist_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clipdist.ValueChanged
        If Form1.loaded = False Then Exit Sub
        DrawLevel()
    End Sub
End Class
