' Loads the add-in through the stand-in Excel host, as Excel.exe does, and presses its buttons.
Public Class AddInTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit creates a new instance of this class for each test, so every test gets its own host,
    ''' sheet and add-in. The add-in dll is expected next to the test assembly.
    ''' </summary>
    Private ReadOnly host As New Host(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "YuConvExcel.dll"))

    Public Sub New()
        ' Dispose closes the window, and closing it raises each ribbon's Close event through
        ' Host.OnFormClosed.
        host.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        host.Close()
    End Sub

    ''' <summary>Writes the values into column A and selects those cells.</summary>
    Private Sub Fill(ByVal ParamArray values() As String)
        ' Sheet(0, i) is column 0, row i, so Fill("a", "b") writes A1 and A2. Clearing first means
        ' that exactly those cells end up selected.
        host.Sheet.ClearSelection()
        For i As Integer = 0 To values.Length - 1
            host.Sheet(0, i).Value = values(i)
            host.Sheet(0, i).Selected = True
        Next
    End Sub

    Private Function Cell(ByVal row As Integer) As Object
        Return host.Sheet(0, row).Value
    End Function

    Private Function RibbonButton(ByVal label As String) As Button
        ' This takes the first child of the GroupBox named Group1, which is the button panel Host
        ' builds. Single throws if no button, or more than one, has the label.
        Return host.Ribbon.Controls.Find("Group1", True).Single().Controls(0).Controls.OfType(Of Button)().Single(Function(b) b.Text = label)
    End Function

    ''' <summary>Answers the next message box with the given result and returns its caption and text.</summary>
    Private Function Press(ByVal label As String, ByVal answer As DialogResult) As String
        ' This stays Nothing when no message box appears during the click, which is how tests
        ' check that none was shown.
        Dim seen As String = Nothing
        ' A WinForms timer fires only while a message loop runs. That loop is the modal box's loop
        ' during the click.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If f.GetType().Name = "MessageBoxForm" Then
                                           ' The box is found by its type name and its text is
                                           ' read from a private field. Both belong to the
                                           ' WinForms implementation in use.
                                           seen = f.Text & ": " & CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                                           ' Setting DialogResult closes the modal box, which lets
                                           ' PerformClick return.
                                           f.DialogResult = answer
                                           timer.Stop()
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
        RibbonButton(label).PerformClick()
        timer.Dispose()
        Return seen
    End Function

    Private Function Sos() As Form
        ' Last picks the most recently opened progress window named "sosko", which belongs to this
        ' test's add-in.
        Return Application.OpenForms.OfType(Of Form)().Last(Function(f) f.Name = "sosko")
    End Function

    <Fact>
    Public Sub LoadingShowsTheTabGroupAndButtons()
        Assert.Equal("YuConvNet", host.Ribbon.TabPages(0).Text)
        Assert.Equal("Konvertor kodnih rasporeda", host.Ribbon.Controls.Find("Group1", True).Single().Text)
        Assert.Equal({"Ћирилица", "Latinica", "O programu"}, host.Ribbon.Controls.Find("Group1", True).Single().Controls(0).Controls.OfType(Of Button)().Select(Function(b) b.Text))
    End Sub

    <Fact>
    Public Sub CirilicaConvertsTextCellsAndSkipsNumbersDatesEmptyCellsAndFormulas()
        Fill("Ljubav", "Njegoš Džak", "42", "2020-05-01", Nothing, "=A1")
        ' Null means six selected cells raised no question or other message box.
        Assert.Null(Press("Ћирилица", DialogResult.None))
        ' Only the two letter texts change; the number, date text, empty cell and formula come
        ' back as written.
        Assert.Equal({"Љубав", "Његош Џак", "42", "2020-05-01", Nothing, "=A1"}, Enumerable.Range(0, 6).Select(AddressOf Cell))
        ' After the conversion, the progress window must be hidden and EnableEvents set back to
        ' True.
        Assert.False(Sos().Visible)
        Assert.True(host.Application.EnableEvents)
    End Sub

    <Fact>
    Public Sub LatinicaConvertsCyrillicTextCells()
        Fill("Љубав", "Његош Џак")
        Press("Latinica", DialogResult.None)
        Assert.Equal({"Ljubav", "Njegoš Džak"}, Enumerable.Range(0, 2).Select(AddressOf Cell))
    End Sub

    <Fact>
    Public Sub AboutNamesTheAddInAndItsVersion()
        Dim message As String = Press("O programu", DialogResult.OK)
        Assert.StartsWith("O programu: YuConvNet", message)
        Assert.Contains("Verzija: 1.0.0.0", message)
    End Sub

    <Fact>
    Public Sub NoSelectedCellChangesNothing()
        Fill("Ljubav")
        host.Sheet.ClearSelection()
        Press("Ћирилица", DialogResult.None)
        Assert.Equal("Ljubav", Cell(0))
    End Sub

    <Fact>
    Public Sub MoreThan1000CellsAnsweredNoConvertsNothing()
        Fill("Ljubav")
        host.Sheet.SelectAll()
        ' SelectAll covers 100 rows by 26 columns, which is 2600 cells, so the add-in asks first.
        ' Answering No must leave A1 unconverted.
        Assert.StartsWith("Pitanje: Odabrali ste 2600 ćelija.", Press("Ћирилица", DialogResult.No))
        Assert.Equal("Ljubav", Cell(0))
    End Sub

    <Fact>
    Public Sub WindowPositionIsSavedOnClose()
        Fill("Ljubav")
        Press("Ћирилица", DialogResult.None)
        ' A new place each run, so that a position saved by an earlier run cannot pass for it.
        Dim place As New Point(200 + Environment.TickCount Mod 100, 123)
        Sos().Location = place
        ' Closing raises each ribbon's Close event, where the window position is expected to be
        ' saved.
        host.Close()
        ' A fresh settings object is created from the add-in's own assembly and read late-bound.
        ' The values it gives are those that were saved.
        Dim saved As Object = Activator.CreateInstance(Sos().GetType().Assembly.GetType("YuConv.Excel.My.MySettings"), True)
        Assert.Equal(place, New Point(saved.SplashX, saved.SplashY))
    End Sub

End Class
