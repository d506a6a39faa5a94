' Jobs 15 (boundary polygon and its blocks) and 12 (anchor modules by drawing), opened from their
' labels and drawn by mouse clicks on the forms' pictures.
Imports System.Reflection

Public Class BoundaryTests

    Private ReadOnly Main As VIPSplitContainer = StartMain()
    Private ReadOnly MF As VIPMainForm = Forms.VIPMainForm

    ' A user's click on a label, then the form it opened in Panel2.
    Private Function Open(Of T As Form)(label As Label) As T
        ClickOn(label)
        Return Embedded(Of T)()
    End Function

    ' A mouse click on a form's picture at drawing coordinates x, y, mapped by the form's own drawing.
    Private Shared Sub ClickAt(f As Form, pic As PictureBox, drawing As String, x As Single, y As Single)
        Dim d = CType(f.GetType().GetField(drawing, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), WelsalioDrawLine)
        Raise(pic, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, CInt(d.PixelsX(x)), CInt(d.PixelsY(y)), 0))
    End Sub

    <Fact> Public Sub Boundary_ClickedLShapeClosesIntoBlocksCoveringExactlyItsInside()
        NewProject()
        AddModule(8, 8) : AddModule(4, 12) : AddModule(12, 4)
        Dim f = Open(Of VIPBoundary)(Main.LabelBoundaryConstraints)
        ' Off-grid clicks: each snaps and lines up with the previous vertex; the last hits vertex 1.
        Dim clicks(,) As Single = {{0.3, 0}, {24, 0.4}, {23.7, 12}, {12, 12.2}, {12, 24}, {0, 23.6}, {0.2, 0.3}}
        For k = 0 To 6
            ClickAt(f, f.pictureBoundary, "drawBoundary", clicks(k, 0), clicks(k, 1))
        Next
        Answering(Sub() f.Close(), Sub(m) Click(m, "Yes"))
        Assert.True(BoundaryClosedStatus)
        Assert.Equal(6, NColumnsExisting)
        Assert.Equal(24.0!, ColumnsXY(5, 2))
        Assert.True(BoundaryHasBeenModified)
        ' Every unit cell inside the L lies in exactly one block, every cell outside it in none.
        For x = -1 To 24
            For y = -1 To 24
                Dim cx = x + 0.5!, cy = y + 0.5!
                Dim inside = cx > 0 And cy > 0 And cx < 24 And cy < 24 And (cx < 12 Or cy < 12)
                Dim n = Enumerable.Range(1, NBoundaryBlocks).Count(
                    Function(b) cx > BoundaryBlocksDat(b, 1) And cx < BoundaryBlocksDat(b, 1) + BoundaryBlocksDat(b, 3) And
                                cy > BoundaryBlocksDat(b, 2) And cy < BoundaryBlocksDat(b, 2) + BoundaryBlocksDat(b, 4))
                Assert.Equal(If(inside, 1, 0), n)
            Next
        Next
    End Sub

    <Fact> Public Sub Anchor_ModulePlacedByClickKeepsItsPlaceAfterYes()
        NewProject()
        AddModule(8, 8) : AddModule(4, 12)
        ClickCell(MF.DataGridView1, 1, 0)
        Assert.Equal(1.0!, BlocksDat(1, 17))
        Dim f = Open(Of VIPAnchor)(Main.LabelAnchor)
        ClickAt(f, f.pictureAnchor, "drawAnchor", 3.2, 2.9)
        Answering(Sub() f.Close(), Sub(m) Click(m, "Yes"))
        Assert.Equal(3.0!, BlocksDat(1, 1))
        Assert.Equal(3.0!, BlocksDat(1, 2))
        Assert.True(BlocksDat(1, 17) >= 2)
        Assert.Equal(3.0, Val(MF.DataGridView1(7, 0).Value))
    End Sub

    <Fact> Public Sub Anchor_ThreeTouchingModulesAreOneContiguousGroup()
        NewProject()
        AddModule(4, 4) : AddModule(4, 4) : AddModule(4, 4)
        ClickCell(MF.DataGridView1, 1, 2)
        For k = 1 To 2
            BlocksDat(k, 17) = 2 : BlocksDat(k, 1) = 4 * k - 4 : BlocksDat(k, 2) = 0
            MF.LoadDataGridRow(k - 1)
        Next
        Dim f = Open(Of VIPAnchor)(Main.LabelAnchor)
        ' Module 3 is placed by a click to the right of module 2, touching it.
        ClickAt(f, f.pictureAnchor, "drawAnchor", 8.3, 0.2)
        Answering(Sub() f.Close(), Sub(m) Click(m, "Yes"))
        Assert.Equal(8.0!, BlocksDat(3, 1))
        Assert.Equal({3.0!, 3.0!, 3.0!}, {BlocksDat(1, 17), BlocksDat(2, 17), BlocksDat(3, 17)})
    End Sub

End Class
