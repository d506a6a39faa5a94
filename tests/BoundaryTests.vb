' The boundary polygon and its blocks, and anchor modules by drawing, opened from their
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
        MouseAt(f, pic, drawing, "OnMouseDown", x, y)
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
        ClickCell(MF.DataGridViewModules, 1, 0)
        Assert.Equal(1.0!, BlocksDat(1, 17))
        Dim f = Open(Of VIPAnchor)(Main.LabelAnchor)
        ClickAt(f, f.pictureAnchor, "drawAnchor", 3.2, 2.9)
        Answering(Sub() f.Close(), Sub(m) Click(m, "Yes"))
        Assert.Equal(3.0!, BlocksDat(1, 1))
        Assert.Equal(3.0!, BlocksDat(1, 2))
        Assert.True(BlocksDat(1, 17) >= 2)
        Assert.Equal(3.0, Val(MF.DataGridViewModules(7, 0).Value))
    End Sub

    <Fact> Public Sub Anchor_ThreeTouchingModulesAreOneContiguousGroup()
        NewProject()
        AddModule(4, 4) : AddModule(4, 4) : AddModule(4, 4)
        ClickCell(MF.DataGridViewModules, 1, 2)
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

    ' Anchors modules 1 (8 x 8) and 2 (4 x 12) in a new project and opens the anchor screen.
    Private Function OpenTwoAnchored() As VIPAnchor
        NewProject()
        AddModule(8, 8) : AddModule(4, 12)
        ClickCell(MF.DataGridViewModules, 1, 0) : ClickCell(MF.DataGridViewModules, 1, 1)
        Return Open(Of VIPAnchor)(Main.LabelAnchor)
    End Function

    <Fact> Public Sub Anchor_OverlapAnsweredNoKeepsTheScreenOpenToMoveAModule()
        Dim f = OpenTwoAnchored()
        ClickAt(f, f.pictureAnchor, "drawAnchor", 0, 0)
        ClickCell(f.DataGridViewAnchor, 1, 0)
        ClickAt(f, f.pictureAnchor, "drawAnchor", -2, -2)
        Dim said = Answering(Sub() f.Close(), Sub(m) Click(m, If(TextOf(m).Contains("overlap"), "No", "Yes")))
        Assert.Contains("Modules 2 and 1 overlap.", String.Join("|", said))
        Assert.False(f.IsDisposed)
        ClickAt(f, f.pictureAnchor, "drawAnchor", 10, 0)
        Answering(Sub() f.Close(), Sub(m) Click(m, "Yes"))
        Assert.Equal({10.0!, 0.0!, 0.0!, 0.0!}, {BlocksDat(1, 1), BlocksDat(1, 2), BlocksDat(2, 1), BlocksDat(2, 2)})
    End Sub

    <Fact> Public Sub Anchor_UndoAfterSelectingAnotherRowRestoresTheDraggedModule()
        Dim f = OpenTwoAnchored()
        ClickAt(f, f.pictureAnchor, "drawAnchor", 0, 0)
        ClickCell(f.DataGridViewAnchor, 1, 0)
        ClickAt(f, f.pictureAnchor, "drawAnchor", 10, 0)
        ' Drags module 2 up by 10, then selects module 1 in the grid and undoes.
        ClickAt(f, f.pictureAnchor, "drawAnchor", 2, 6)
        MouseAt(f, f.pictureAnchor, "drawAnchor", "OnMouseMove", 2, 16)
        MouseAt(f, f.pictureAnchor, "drawAnchor", "OnMouseUp", 2, 16)
        Dim dragged = Val(f.DataGridViewAnchor(4, 1).Value)
        ClickCell(f.DataGridViewAnchor, 1, 0)
        ClickOn(f.buttonUndo)
        Dim undone = Val(f.DataGridViewAnchor(4, 1).Value)
        Answering(Sub() f.Close(), Sub(m) Click(m, "Yes"))
        Assert.Equal({10.0, 0.0}, {dragged, undone})
        Assert.Equal({10.0!, 0.0!, 8.0!, 8.0!}, {BlocksDat(1, 1), BlocksDat(1, 2), BlocksDat(1, 3), BlocksDat(1, 4)})
        Assert.Equal({0.0!, 0.0!, 4.0!, 12.0!}, {BlocksDat(2, 1), BlocksDat(2, 2), BlocksDat(2, 3), BlocksDat(2, 4)})
    End Sub

    <Fact> Public Sub Anchor_FAMOfTheClickedRowIsStoredOnYesOnly()
        ' A user's click on the Length header (4 sorts before 8 where sorting is on).
        Dim sortByLength = Sub(g As DataGridView) GetType(DataGridView).GetMethod("OnColumnHeaderMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g,
            {New DataGridViewCellMouseEventArgs(1, -1, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))})
        Dim f = OpenTwoAnchored()
        sortByLength(f.DataGridViewAnchor)
        Answering(Sub() ClickCell(f.DataGridViewAnchor, 5, 0))
        Answering(Sub() f.Close(), Sub(m) Click(m, "No"))
        Assert.Equal({0S, 0S}, {ForbiddenAreaModules(1), ForbiddenAreaModules(2)})
        f = Open(Of VIPAnchor)(Main.LabelAnchor)
        sortByLength(f.DataGridViewAnchor)
        Answering(Sub() ClickCell(f.DataGridViewAnchor, 5, 0))
        Dim id = CInt(f.DataGridViewAnchor(0, 0).Value)
        Answering(Sub() f.Close(), Sub(m) Click(m, "Yes"))
        Assert.Equal(1S, ForbiddenAreaModules(id))
        Assert.Equal(0S, ForbiddenAreaModules(3 - id))
    End Sub

    <Fact> Public Sub Anchor_EmptyClickMovesNoModuleWhileAnUnanchoredOneIsSelected()
        NewProject()
        AddModule(8, 8) : AddModule(4, 12)
        ClickCell(MF.DataGridViewModules, 1, 0)
        MF.buttonNext.PerformClick()
        Dim f = Open(Of VIPAnchor)(Main.LabelAnchor)
        ClickAt(f, f.pictureAnchor, "drawAnchor", 3, 3)
        Answering(Sub() f.Close(), Sub(m) Click(m, "Yes"))
        Assert.Equal({0.0!, 0.0!, 1.0!}, {BlocksDat(1, 1), BlocksDat(1, 2), BlocksDat(1, 17)})
    End Sub

End Class
