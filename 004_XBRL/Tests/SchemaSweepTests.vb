Imports System.Reflection
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports XBRL

' Every data-entry form that a handler of frmMainForm opens (hidden menu items and the
' handler no item names included) keeps what is typed into its grids. Each editable value cell of
' each grid gets a value, each Save button is pressed (and again after each button cell of a grid
' opens its detail grid): no save may end in "does not belong to table" or "Data not Saved", and
' values come back when the form is opened again. After Load and after each detail grid
' opens, every locked column 0 cell whose Tag names an element shows a label. Needs the SQL Server
' stand-in on 127.0.0.1:SQL_PORT; run under Xvfb.
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class SchemaSweepTests
    Const Entry As String = "17"

    <OneTimeSetUp>
    Public Sub FreshDatabase()
        TestSupport.OpenFreshDatabase("SchemaSweepTests", TaxonomyTests.Script("GalreRen XBRL 2012.sql"), TaxonomyTests.Script("GalreRen XBRL 2012 Taxonomy.sql"))
        DRALETIX.intCompanyID = 17
        DRALETIX.strFY = "2025-2026"
        DRALETIX.strPreviousYear = "2024-2025"
        DRALETIX.intNatureOfReport = DRALETIX.enumNatureOfReport.Standalone
        ' The taxonomy, label and rule tables the forms look elements up in, as the company index
        ' loads them at the program's start.
        TaxonomyTests.LoadTaxonomy()
    End Sub

    ' The forms that frmMainForm's event handlers open: each call or New in a handler's body that
    ' names a form of the program (a default instance or a constructor).
    Private Shared Function MenuForms() As List(Of Type)
        Dim forms As New List(Of Type)
        For Each m In GetType(frmMainForm).GetMethods(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly)
            Dim p = m.GetParameters()
            If p.Length <> 2 OrElse Not GetType(EventArgs).IsAssignableFrom(p(1).ParameterType) Then Continue For
            Dim il = m.GetMethodBody().GetILAsByteArray()
            For i = 0 To il.Length - 5
                If il(i) <> Emit.OpCodes.Call.Value AndAlso il(i) <> Emit.OpCodes.Callvirt.Value AndAlso il(i) <> Emit.OpCodes.Newobj.Value Then Continue For
                Dim t As Type = Nothing
                Try
                    Dim target = m.Module.ResolveMethod(BitConverter.ToInt32(il, i + 1))
                    t = If(TypeOf target Is ConstructorInfo, target.DeclaringType, TryCast(target, MethodInfo)?.ReturnType)
                Catch ex As ArgumentException
                End Try
                If t IsNot Nothing AndAlso t.Assembly Is GetType(frmMainForm).Assembly AndAlso GetType(Form).IsAssignableFrom(t) AndAlso Not forms.Contains(t) Then forms.Add(t)
            Next
        Next
        Return forms
    End Function

    Private Shared Function SaveButtons(f As Form) As List(Of Button)
        Return AllControls(f).OfType(Of Button)().Where(Function(b) b.Text.Replace("&", "").Trim().StartsWith("Save", StringComparison.OrdinalIgnoreCase)).ToList()
    End Function

    Private Shared Function Sheets(f As Form) As IEnumerable(Of SheetView)
        Return AllControls(f).OfType(Of FpSpread)().Select(Function(s) s.Sheets(0))
    End Function

    Private Shared Function TypeOfCell(s As SheetView, r As Integer, c As Integer) As ICellType
        Return If(s.Cells(r, c).CellType, If(s.Rows(r).CellType, s.Columns(c).CellType))
    End Function

    ' A cell a user can type into: visible, not locked on a protected sheet, no formula.
    Private Shared Function Editable(s As SheetView, r As Integer, c As Integer) As Boolean
        Return s.Rows(r).Visible AndAlso s.Columns(c).Visible AndAlso Not (s.Protect AndAlso s.Cells(r, c).Locked) AndAlso
            s.Cells(r, c).Formula = "" AndAlso Not TypeOf TypeOfCell(s, r, c) Is ButtonCellType
    End Function

    ' Types a value into each editable cell of row 0 and of each row that shows something (a text,
    ' a tag), as the cell type takes it; returns the cells typed into.
    Private Shared Function Fill(s As SheetView) As List(Of Drawing.Point)
        Dim typed As New List(Of Drawing.Point)
        For r = 0 To s.RowCount - 1
            If r > 0 AndAlso s.RowHeader.Rows(r).Tag Is Nothing AndAlso Not Enumerable.Range(0, s.ColumnCount).Any(Function(c) s.Cells(r, c).Tag IsNot Nothing OrElse s.Cells(r, c).Text <> "") Then Continue For
            For c = 0 To s.ColumnCount - 1
                If Not Editable(s, r, c) Then Continue For
                Dim type = TypeOfCell(s, r, c)
                If TypeOf type Is CheckBoxCellType Then
                    s.Cells(r, c).Value = True
                ElseIf TypeOf type Is ComboBoxCellType Then
                    Dim items = DirectCast(type, ComboBoxCellType).Items
                    If items.Length > 0 Then s.Cells(r, c).Text = items(items.Length - 1)
                ElseIf TypeOf type Is DateTimeCellType Then
                    s.Cells(r, c).Value = New Date(2025, 6, 17)
                ElseIf TypeOf type Is MaskCellType Then
                ElseIf s.Cells(r, c).Text = "" Then
                    s.Cells(r, c).Text = Entry
                Else
                    Continue For
                End If
                typed.Add(New Drawing.Point(c, r))
            Next
        Next
        Return typed
    End Function

    ' Fills every grid of f and presses each of its Save buttons; adds the messages that tell of a
    ' save that failed to failed, and returns the text of each cell typed into (by grid, row, column).
    Private Shared Function FillAndSave(f As Form, failed As List(Of String)) As Dictionary(Of Tuple(Of Integer, Integer, Integer), String)
        Dim typed As New Dictionary(Of Tuple(Of Integer, Integer, Integer), String)
        TestSupport.AnswerDialogs(Sub()
                                      For Each s In Sheets(f).Select(Function(x, i) Tuple.Create(x, i))
                                          For Each p In Fill(s.Item1)
                                              typed(Tuple.Create(s.Item2, p.Y, p.X)) = s.Item1.Cells(p.Y, p.X).Text
                                          Next
                                      Next
                                  End Sub)
        For Each b In SaveButtons(f)
            ' An empty borrowing summary is not written, and its Save says so.
            Dim nothingToSave = TypeOf f Is frmNotesBorrowing AndAlso b.Name = "btnSaveSummary" AndAlso DirectCast(f, frmNotesBorrowing).sprBorrowingSummary_Sheet1.NonEmptyRowCount = 0
            For Each m In TestSupport.AnswerDialogs(Sub() TestSupport.Click(b), "Yes")
                If m.Contains("does not belong") OrElse (m.ToLower().Contains("not saved") AndAlso Not nothingToSave) Then failed.Add(f.Name & "." & b.Name & ": " & m)
            Next
        Next
        Return typed
    End Function

    ' Presses Space on a button cell, as a user opening its detail grid does.
    Private Shared Sub PressButtonCell(spread As FpSpread, s As SheetView, r As Integer, c As Integer)
        spread.ActiveSheet = s
        s.SetActiveCell(r, c)
        TestSupport.AnswerDialogs(Sub() PressKey(spread, Keys.Space))
    End Sub

    ' The rows of f's grids whose column 0 is a label (locked) whose Tag names an element, and
    ' which show no label there.
    Private Shared Function BlankLabels(f As Form) As IEnumerable(Of String)
        Return From spread In AllControls(f).OfType(Of FpSpread)() Let s = spread.Sheets(0)
               From r In Enumerable.Range(0, s.RowCount)
               Where s.Cells(r, 0).Locked AndAlso TypeOf s.Cells(r, 0).Tag Is String AndAlso CStr(s.Cells(r, 0).Tag).Trim <> "" AndAlso s.Cells(r, 0).Text.Trim = ""
               Select f.Name & "." & spread.Name & " row " & r
    End Function

    Private Shared Function OpenForm(t As Type) As Form
        TestSupport.Exec("DELETE FROM [ManageXBRLForms]")
        Dim f = DirectCast(Activator.CreateInstance(t), Form)
        TestSupport.AnswerDialogs(Sub() TestSupport.Open(f))
        Return f
    End Function

    ' About 70 forms, some with many detail grids: longer than test.sh's default of 5 minutes a test
    ' on a slow machine.
    <Test, Timeout(900000)>
    Public Sub EveryMenuFormSavesItsGridsAndTheValuesComeBack()
        Dim failed As New List(Of String)
        Dim notBack As New List(Of String)
        Dim blank As New List(Of String)
        Dim swept = 0
        For Each t In MenuForms()
            Dim f = DirectCast(Activator.CreateInstance(t), Form)
            Dim dataEntry = Sheets(f).Any() AndAlso SaveButtons(f).Any()
            f.Dispose()
            If Not dataEntry Then Continue For
            swept += 1
            f = OpenForm(t)
            blank.AddRange(BlankLabels(f))
            Dim typed = FillAndSave(f, failed)
            For Each spread In AllControls(f).OfType(Of FpSpread)().ToList()
                Dim s = spread.Sheets(0)
                For r = 0 To s.RowCount - 1
                    For c = 0 To s.ColumnCount - 1
                        If TypeOf TypeOfCell(s, r, c) Is ButtonCellType AndAlso s.Rows(r).Visible AndAlso s.Columns(c).Visible Then
                            PressButtonCell(spread, s, r, c)
                            blank.AddRange(BlankLabels(f))
                            FillAndSave(f, failed)
                        End If
                    Next
                Next
            Next
            TestSupport.AnswerDialogs(Sub() f.Close(), "No")
            Dim g = OpenForm(t)
            Dim sheetsAgain = Sheets(g).ToList()
            If Not typed.Any(Function(x) sheetsAgain(x.Key.Item1).Cells(x.Key.Item2, x.Key.Item3).Text = x.Value) Then notBack.Add(t.Name)
            TestSupport.AnswerDialogs(Sub() g.Close(), "No")
        Next
        Assert.That(failed.Distinct(), Iz.Empty, "saves that failed")
        Assert.That(notBack, Iz.Empty, "forms whose typed values did not come back")
        Assert.That(blank.Distinct(), Iz.Empty, "element rows that show no label after Load or a detail grid's opening: " & String.Join(", ", blank.Distinct()))
        Assert.That(swept, Iz.GreaterThan(60), "data-entry forms found")
    End Sub

    ' Employee benefits' defined benefit plans grid, opened from its row button as a user
    ' does, shows the label that Load writes into column 0 of its number rows.
    <Test>
    Public Sub DefinedBenefitPlansRowsShowTheirLabels()
        Dim f = DirectCast(OpenForm(GetType(frmNoteEmployeeBenefits)), frmNoteEmployeeBenefits)
        PressButtonCell(f.sprNotes, f.sprNotes_Sheet1, 2, 1)
        Dim s = f.sprEmployeeBenefits_Sheet1
        Dim rows = {4}.Concat(Enumerable.Range(6, 14)).Concat(Enumerable.Range(21, 5)).ToList()
        Assert.That(rows.Where(Function(r) s.Cells(r, 0).Text.Trim = ""), Iz.Empty, "rows without a label")
        Assert.That(s.Cells(6, 0).Text.Trim, Iz.EqualTo("Increase decrease through current service cost defined benefit obligation at present value"))
        TestSupport.AnswerDialogs(Sub() f.Close(), "No")
    End Sub
End Class
