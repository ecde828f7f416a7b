' Stand-in for Excel itself: a plain window with one sheet (100 rows, columns A to Z) and, above
' it, the ribbons of the add-in it loads. Start: Excel.exe <path of the add-in dll>
Imports System.Reflection
Imports Microsoft.Office.Tools
Imports Microsoft.Office.Tools.Ribbon

''' <summary>
''' Stands in for Excel. It builds a grid sheet and loads the add-in assembly from the given path.
''' It initializes each concrete AddIn type with the Application, then creates every ribbon type and
''' shows its buttons as WinForms buttons.
''' </summary>
Public Class Host
    Inherits Form

    Public ReadOnly Sheet As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False}
    Public ReadOnly Ribbon As New TabControl With {.Dock = DockStyle.Top, .Height = 130}
    Public ReadOnly Application As Microsoft.Office.Interop.Excel.Application
    Private ReadOnly ribbons As New List(Of OfficeRibbon)
    Private ReadOnly tips As New ToolTip

    <STAThread()>
    Public Shared Sub Main(ByVal args() As String)
        System.Windows.Forms.Application.Run(New Host(args(0)))
    End Sub

    ''' <summary>Loads the add-in: creates its AddIn class and hands it the Application, then each ribbon.</summary>
    Public Sub New(ByVal addInPath As String)
        Text = "Excel"
        Size = New Size(900, 600)
        For c As Integer = 0 To 25
            Sheet.Columns.Add(ChrW(65 + c), ChrW(65 + c))
        Next
        ' The sheet has only 100 rows and columns A to Z, so selecting all of it gives 2600 cells;
        ' a real Excel sheet has 1,048,576 rows and 16,384 columns.
        Sheet.RowCount = 100
        Controls.Add(Sheet)
        Controls.Add(Ribbon)
        Application = New Microsoft.Office.Interop.Excel.Application(Sheet)

        Dim types() As Type = Assembly.LoadFrom(addInPath).GetTypes()
        For Each t As Type In types.Where(Function(x) GetType(AddIn).IsAssignableFrom(x) AndAlso Not x.IsAbstract)
            CType(Activator.CreateInstance(t, True), AddIn).Load(Application)
        Next
        For Each t As Type In types.Where(Function(x) GetType(OfficeRibbon).IsAssignableFrom(x))
            Dim r As OfficeRibbon = CType(Activator.CreateInstance(t, True), OfficeRibbon)
            ribbons.Add(r)
            RibbonReadOnlyCollection.Loaded.Add(r)
            ShowRibbon(r)
        Next
    End Sub

    Private Sub ShowRibbon(ByVal r As OfficeRibbon)
        For Each tab As RibbonTab In r.Tabs
            Dim page As New TabPage(tab.Label) With {.Name = tab.Name}
            Dim groups As New FlowLayoutPanel With {.Dock = DockStyle.Fill}
            For Each group As RibbonGroup In tab.Groups
                Dim box As New GroupBox With {.Text = group.Label, .Name = group.Name, .AutoSize = True}
                Dim items As New FlowLayoutPanel With {.Location = New Point(6, 18), .AutoSize = True, .WrapContents = False}
                For Each item As RibbonButton In group.Items
                    Dim b As New Button With {.Text = item.Label, .Name = item.Name, .AutoSize = True}
                    If item.ShowImage Then b.Image = item.Image
                    If item.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge Then b.TextImageRelation = TextImageRelation.ImageAboveText
                    tips.SetToolTip(b, item.ScreenTip & vbCrLf & item.SuperTip)
                    Dim source As RibbonButton = item
                    AddHandler b.Click, Sub() source.PerformClick()
                    items.Controls.Add(b)
                Next
                box.Controls.Add(items)
                groups.Controls.Add(box)
            Next
            page.Controls.Add(groups)
            Ribbon.TabPages.Add(page)
        Next
    End Sub

    Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
        For Each r As OfficeRibbon In ribbons
            r.RaiseClose()
            RibbonReadOnlyCollection.Loaded.Remove(r)
        Next
        MyBase.OnFormClosed(e)
    End Sub

End Class
