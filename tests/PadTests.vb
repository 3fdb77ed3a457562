<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs against the sheets copied beside the test assembly, with Key(0) to Key(15) in sheet order
''' and Key(16) as Enter; the assembly attribute keeps tests serial because they share one display,
''' one pointer and the redirected Console.
''' </summary>
Public Class PadTests
    Inherits PadTest

    <Fact>
    Public Sub StartShowsSheet0WithTheUnderlinedHomeKeys()
        Start()
        ' Each of the 17 captions must equal the text before the first tab on the matching line of
        ' sheet 0, so that file must have exactly 17 lines.
        Dim Captions() As String = Enumerable.Range(0, 17).Select(Function(I) Key(I).Text).ToArray
        Assert.Equal(IO.File.ReadAllLines("PadKey_Sheet0.txt").Select(Function(L) L.Split(ControlChars.Tab)(0)), Captions)
        ' Only the keys captioned "5" and "0" are underlined, listed in key order.
        Assert.Equal({"5", "0"}, Enumerable.Range(0, 17).Where(Function(I) Key(I).Font.Underline).Select(Function(I) Key(I).Text))
        ' Pixel (16,16) of the window icon must be fully transparent (alpha 0).
        Assert.Equal(0, Pad.Icon.ToBitmap.GetPixel(16, 16).A)
        Assert.True(Pad.TopMost)
        Assert.False(Pad.ShowInTaskbar)
    End Sub

    <Fact>
    Public Sub SheetLinesWithoutOneTabGiveBlankKeysAndMissingSheetsHideTheirSwitch()
        Dim Folder As String = NewFolder()
        IO.File.WriteAllLines(IO.Path.Combine(Folder, "PadKey_Sheet0.txt"), {"a" & vbTab & "b" & vbTab & "c", "no tab", "1" & vbTab & "1"})
        IO.File.WriteAllLines(IO.Path.Combine(Folder, "PadKey_Sheet3.txt"), {"x" & vbTab & "x"})
        Start(Folder)
        Assert.Equal({False, False, True, False}, {Key(0).Enabled, Key(1).Enabled, Key(2).Enabled, Key(16).Enabled})
        Assert.Equal("", Key(0).Text & Key(1).Text)
        ' The switches follow sheet files 1 to 3: only the one whose file exists shows.
        Assert.Equal({False, False, True}, {Pad.chkSwitch1.Visible, Pad.chkSwitch2.Visible, Pad.chkSwitch3.Visible})
    End Sub

    <Fact>
    Public Sub KeyClickSendsItsSendString()
        Start()
        Click(Key(0))
        Click(Key(16))
        Assert.Equal({"7", "{ENTER}"}, Sent())
    End Sub

    <Fact>
    Public Sub ShiftOrCtrlClicksFillThePreviewWhichUndoAndClearTakeBack()
        Start()
        Xdo("keydown shift")
        ' Shift-clicks on keys 8 and 15 and the ctrl-click on key 9 add their strings to the
        ' preview instead of sending them.
        Click(Key(8))
        Click(Key(15))
        Xdo("keyup shift keydown ctrl")
        Click(Key(9))
        Xdo("keyup ctrl")
        Assert.Equal("1{+}2", Pad.txtSendString.Text)
        Click(Pad.btnUndo)
        ' Undo removes the whole last piece, so "{+}" goes in one step, not one character at a
        ' time.
        Assert.Equal("1{+}", Pad.txtSendString.Text)
        Click(Pad.btnUndo)
        Assert.Equal("1", Pad.txtSendString.Text)
        Click(Pad.btnClear)
        ' After Clear, Undo leaves the preview empty.
        Click(Pad.btnUndo)
        Assert.Equal("", Pad.txtSendString.Text)
        Assert.Empty(Sent())
    End Sub

    <Fact>
    Public Sub SwitchesShowTheirSheetReleaseTheOthersAndASecondClickGoesBack()
        Start()
        Click(Pad.chkSwitch1)
        ' Each sheet has its own caption alignment: sheet 1 TopLeft, 2 BottomRight, 3 TopRight,
        ' and sheet 0 BottomLeft.
        Assert.Equal({"Home", "TopLeft"}, {Key(0).Text, Key(0).TextAlign.ToString})
        Click(Pad.chkSwitch2)
        Assert.Equal({"^A", "BottomRight"}, {Key(0).Text, Key(0).TextAlign.ToString})
        Click(Pad.chkSwitch3)
        Assert.Equal({"%F4", "TopRight"}, {Key(0).Text, Key(0).TextAlign.ToString})
        ' Checking a switch releases the others.
        Assert.Equal({False, False, True}, {Pad.chkSwitch1.Checked, Pad.chkSwitch2.Checked, Pad.chkSwitch3.Checked})
        ' A second click on the checked switch returns to sheet 0.
        Click(Pad.chkSwitch3)
        Assert.Equal({"7", "BottomLeft"}, {Key(0).Text, Key(0).TextAlign.ToString})
        Assert.False(Pad.chkSwitch3.Checked)
    End Sub

    <Fact>
    Public Sub DraggingASwitchOntoAKeySendsThatKeyOfItsSheetOnceUnlessCancelled()
        Start()
        ' The drop sends key 0's string from sheet 1, yet the captions stay on sheet 0 and the
        ' switch stays unchecked.
        Drag(Pad.chkSwitch1, Key(0))
        Assert.Equal({"+{HOME}"}, Sent())
        Assert.Equal({"7", "False"}, {Key(0).Text, Pad.chkSwitch1.Checked.ToString})
        ' Under Mono the right button does not reach QueryContinueDrag; Esc cancels there.
        Drag(Pad.chkSwitch2, Key(1), "key Escape")
        ' Esc pressed before the mouse-up cancels the drop, so nothing is sent.
        Assert.Empty(Sent())
        Assert.Equal({"8", "False"}, {Key(1).Text, Pad.chkSwitch2.Checked.ToString})
    End Sub

    <Fact>
    Public Sub AutoStretchFollowsThePointerAndPausesWhileTheMenuIsOpen()
        Start()
        ' Near is 30 pixels above the pad's top edge; Over is inside it.
        Dim Over As Point = New Point(Pad.Left + 8, Pad.Top + 8), Near As New Point(Pad.Left + 8, Pad.Top - 30)
        Xdo(MoveTo(Near))
        ' Three widths show the state: 16 collapsed, 32 with the pointer near, more than 32 fully
        ' stretched.
        Assert.True(PumpUntil(Function() Pad.Width = 32))
        MoveAway()
        Assert.True(PumpUntil(Function() Pad.Width = 16))
        Xdo(MoveTo(Over))
        Assert.True(PumpUntil(Function() Pad.Width > 32))
        Click(Pad.picIcon, 3)
        MoveAway()
        Pump(0.6)
        ' While the context menu is open, the pad stays stretched even after the pointer leaves.
        Assert.True(Pad.Width > 32)
        Pad.ctxSystem.Close()
        Assert.True(PumpUntil(Function() Pad.Width = 16))
    End Sub

    <Fact>
    Public Sub ManualStretchKeepsThePadAndTheIconClickToggles()
        Start()
        Click(Pad.picIcon, 3)
        Click(Pad.tsmHand)
        MoveAway()
        Pump(0.6)
        ' With tsmHand chosen, the pad stays stretched after the pointer leaves.
        Assert.True(Pad.Width > 32)
        Using Shot As New Bitmap(32, 32)
            Graphics.FromImage(Shot).CopyFromScreen(Pad.PointToScreen(Point.Empty), Point.Empty, Shot.Size)
            Assert.NotEqual(Shot.GetPixel(0, 0), Shot.GetPixel(8, 8))
        End Using
        Click(Pad.picIcon)
        ' Each icon click flips the size: the first shrinks it to 32 and keeps it there, the next
        ' stretches it again, and after the third the pad collapses to 16 when the pointer leaves.
        Assert.True(PumpUntil(Function() Pad.Width = 32))
        Pump(0.6)
        Assert.Equal(32, Pad.Width)
        Click(Pad.picIcon)
        Assert.True(PumpUntil(Function() Pad.Width > 32))
        Click(Pad.picIcon)
        MoveAway()
        Assert.True(PumpUntil(Function() Pad.Width = 16))
    End Sub

    <Fact>
    Public Sub ReleasingAltSendsThePreviewUnlessAltSendIsOff()
        Start()
        ' The first pass runs with AltSend on; tsmAltSend at the loop's end turns it off for the
        ' second pass.
        For Each AltSend As Boolean In {True, False}
            Xdo("keydown alt")
            Click(Key(8))
            Click(Key(9))
            Assert.Equal("12", Pad.txtSendString.Text)
            Xdo("keyup alt")
            Pump(0.5)
            ' With AltSend on, releasing Alt sends the preview as one string and empties it; with
            ' it off, nothing is sent and the preview stays.
            Assert.Equal(If(AltSend, {"12"}, {}), Sent())
            Assert.Equal(If(AltSend, "", "12"), Pad.txtSendString.Text)
            Click(Pad.btnClear)
            Click(Pad.picIcon, 3)
            Click(Pad.tsmAltSend)
        Next
    End Sub

    <Fact>
    Public Sub TranslucentTogglesTheOpacityInItsMenuText()
        Start()
        ' The menu text ends with 0.5 formatted as a percentage in the current culture.
        Assert.EndsWith(String.Format("({0:P})", 0.5), Pad.tsmTransparent.Text)
        Click(Pad.picIcon, 3)
        Click(Pad.tsmTransparent)
        ' The first click sets opacity 0.5, the second returns it to 1.0.
        Assert.Equal(0.5, Pad.Opacity, 2)
        Click(Pad.picIcon, 3)
        Click(Pad.tsmTransparent)
        Assert.Equal(1.0, Pad.Opacity, 2)
    End Sub

    ''' <summary>Where Form1_Resize puts the pad when the pointer next leaves it.</summary>
    Private Function LocationAtNextResize() As Point
        Dim Result As Point
        ' Each Resize overwrites Result, so the caller gets the location from the last resize, the
        ' collapse to 16.
        AddHandler Pad.Resize, Sub() Result = Pad.Location
        Xdo(MoveTo(New Point(Pad.Left + 8, Pad.Top + 8)))
        Assert.True(PumpUntil(Function() Pad.Width > 32))
        MoveAway()
        Assert.True(PumpUntil(Function() Pad.Width = 16))
        Return Result
    End Function

    <Fact>
    Public Sub DisplayItemMarksThatScreenAndTheNextResizeMovesThere()
        Start()
        Click(Pad.picIcon, 3)
        Click(Pad.tsmDisplay)
        Dim Items As ToolStripItemCollection = Pad.tsmDisplay.DropDownItems
        Click(Items(Items.Count - 1))
        Assert.Equal(CheckState.Indeterminate, CType(Items(Items.Count - 1), ToolStripMenuItem).CheckState)
        Assert.Equal(CheckState.Unchecked, CType(Items(0), ToolStripMenuItem).CheckState)
        Dim Area As Rectangle = Screen.AllScreens(Items.Count - 1).WorkingArea
        ' The last display item is marked Indeterminate and item 0 is unchecked; the collapsed pad
        ' goes to that screen's bottom-right corner, e.g. a working area ending at 1920,1040 gives
        ' 1904,1024.
        Assert.Equal(New Point(Area.Right - 16, Area.Bottom - 16), LocationAtNextResize)
    End Sub

    <Fact>
    Public Sub LeftRightMovesThePadToTheOtherCornerAtTheNextResize()
        Start()
        Click(Pad.picIcon, 3)
        Click(Pad.tsmSnapLR)
        Dim Area As Rectangle = Screen.AllScreens(0).WorkingArea
        ' After Left/Right the pad collapses into the bottom-left corner of screen 0's working
        ' area.
        Assert.Equal(New Point(Area.Left, Area.Bottom - 16), LocationAtNextResize)
    End Sub

    <Fact>
    Public Sub AboutShowsVersionAndCompanyAndDocumentReportsWhatItCouldNotOpen()
        Start()
        Click(Pad.picIcon, 3)
        Click(Pad.tsmAbout)
        Dim Items As List(Of ToolStripItem) = Pad.tsmAbout.DropDownItems.Cast(Of ToolStripItem).ToList
        Assert.Contains("Version " & Reflection.Assembly.GetEntryAssembly.GetName.Version.ToString, Items.Select(Function(I) I.Text))
        Assert.NotNull(Items.OfType(Of ToolStripLabel).First.Image)
        ' The company item is the one whose submenu holds tsmDocument.
        Dim Company As ToolStripMenuItem = Items.OfType(Of ToolStripMenuItem).Single(Function(I) I.DropDownItems.Contains(Pad.tsmDocument))
        Assert.NotNull(Company.Image)
        ' This Mono hands no document to an opener, so the error box shows; OK closes it. A click
        ' that xdotool sends to this third menu level does not reach it in the test process.
        Using Closer As Process = Process.Start("xdotool", "search --sync --name ^OK$ mousemove --window %1 5 5 click 1")
            Pad.tsmDocument.PerformClick()
            Dim Shown As Boolean = Closer.WaitForExit(5000)
            ' Killed if no box showed, so the waiting xdotool process does not outlive the test.
            If Not Shown Then Closer.Kill()
            Assert.True(Shown, "no error box")
        End Using
    End Sub

    <Fact>
    Public Sub EndButtonClosesThePad()
        Start()
        Click(Pad.btnEnd)
        ' The End button disposes the form.
        Assert.True(Pad.IsDisposed)
    End Sub
End Class
