Imports System.Reflection

' The main window's designer parts: every control sits on the form, and every text the setup
' decoder (GetConfig) gives a combo box is one of its items (a DropDownList ignores any other).
Public Class DesignerTests

    ''' <summary>
    ''' Collects every Control-typed field declared on frmUSB itself (DeclaredOnly leaves out
    ''' inherited fields) and reads each from the instance. It drops fields left unset and any field
    ''' that holds the form, so both tests reach the designer's controls without naming them.
    ''' </summary>
    Private Shared Function Controls(f As frmUSB) As IEnumerable(Of Control)
        Return f.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.DeclaredOnly).
            Where(Function(fi) GetType(Control).IsAssignableFrom(fi.FieldType)).
            Select(Function(fi) CType(fi.GetValue(f), Control)).Where(Function(c) c IsNot Nothing AndAlso c IsNot f)
    End Function

    <Fact>
    Public Sub EveryControlHangsOnTheForm()
        Ui.Run(Sub()
                   Dim f As New frmUSB()
                   For Each c In Controls(f)
                       Dim p As Control = c
                       ' Climbs each control's Parent chain to its top. A control the designer
                       ' created but never added to any Controls collection stops at a top other
                       ' than f, most often itself, and the assertion names it.
                       Do While p.Parent IsNot Nothing
                           p = p.Parent
                       Loop
                       Assert.True(p Is f, c.Name & " has no parent chain up to the form")
                   Next
               End Sub)
    End Sub

    ' Setups: confblock index -> word. ESC type in the high byte of 12, telemetry type in its low byte.
    Private Shared ReadOnly Setups As Integer()() = {
        New Integer() {12, &H100, 5, 0}, New Integer() {12, &H201, 27, 4, 22, &H108, 67, 12, 31, 0, 32, 1, 33, 2, 34, 3, 35, 4, 36, 5, 37, 6, 38, 7, 39, 8, 40, 9, 41, 10, 42, 11, 43, 12, 44, 13, 45, 14, 46, 15},
        New Integer() {12, &H200, 3, &H100}, New Integer() {12, &H200, 27, 2, 3, &H300, 23, &H100}, New Integer() {12, &H200, 27, 3, 3, &H200, 23, &H100},
        New Integer() {12, &H202, 27, 1, 122, &H44, 56, 3 << 6, 67, &HF4, 3, 2, 29, 4 + (3 << 3)},
        New Integer() {12, &H303, 56, &H1F, 22, &H201, 67, &HFF, 5, 64}, New Integer() {12, &H2804, 23, 2, 22, &H300, 3, 1 + &H1000 + &H4000, 122, &H20},
        New Integer() {12, &H2905, 67, 7, 22, &H400}, New Integer() {12, &H40E, 117, &H14}, New Integer() {12, &H50E, 117, &H20, 122, &H4},
        New Integer() {12, &HE}, New Integer() {12, &HA}, New Integer() {12, &H606, 3, 2 + (3 << 14)}, New Integer() {12, &H707},
        New Integer() {12, &H808}, New Integer() {12, &H909}, New Integer() {12, &HA00, 23, 10}, New Integer() {12, &HB03, 56, &H14},
        New Integer() {12, &HC00}, New Integer() {12, &H7800}, New Integer() {12, &HD00}, New Integer() {12, &HF00}, New Integer() {12, &H3200},
        New Integer() {12, &H3C03, 56, 1, 23, 3}, New Integer() {12, &H1400}, New Integer() {12, &H6300}, New Integer() {12, &H6301, 122, &H10, 31, 0, 32, 1, 33, 2, 34, 3, 35, 4, 36, 5, 37, 6, 38, 7, 39, 8, 40, 9, 41, 10, 42, 11, 43, 12, 44, 13, 45, 14, 46, 15},
        New Integer() {12, &H4202, 122, &H40}}

    <Fact>
    Public Sub EveryTextTheSetupDecoderGivesAComboBoxIsAnItem()
        Ui.Run(Sub()
                   Dim f As frmUSB = Ui.Connected()
                   ' Only boxes that have items are checked, and eRPMpoles is left out.
                   Dim boxes = Controls(f).OfType(Of ComboBox)().Where(Function(b) b.Items.Count > 0 And b.Name <> "eRPMpoles").ToList()
                   ' Message boxes some setups raise are closed as they come.
                   Dim closer As New System.Windows.Forms.Timer() With {.Interval = 50}
                   ' A WinForms timer ticks whenever messages are pumped, including inside a modal
                   ' box's own message loop. So it can close a box that GetConfig shows while
                   ' GetConfig itself is still waiting.
                   AddHandler closer.Tick, Sub()
                                               ' ToList copies the forms first, because closing one
                                               ' changes Application.OpenForms while it is being
                                               ' walked.
                                               For Each m In Application.OpenForms.Cast(Of Form)().Where(Function(o) o IsNot f).ToList()
                                                   m.Close()
                                               Next
                                           End Sub
                   closer.Start()
                   For Each s In Setups
                       ' Each setup starts from the same state: DoAgain is 0, every box is empty,
                       ' and confblock is all zero except the listed words. A text left over from
                       ' the previous setup therefore cannot pass the check.
                       Ui.SetField(f, "DoAgain", 0)
                       For Each b In boxes
                           Clear(f, b)
                       Next
                       Array.Clear(f.confblock, 0, f.confblock.Length)
                       ' Reads the pairs two at a time. For {12, &H303, 56, &H1F} this gives
                       ' confblock(12) = &H303 and confblock(56) = &H1F.
                       For i = 0 To s.Length - 1 Step 2
                           f.confblock(s(i)) = CUShort(s(i + 1))
                       Next
                       Ui.CallMethod(f, "GetConfig")
                       ' SRXLrrxSysmode is checked only when the low byte of word 12 is 14, as in
                       ' &H40E, &H50E and &HE. For any other setup its text is not looked at. An
                       ' empty Text after GetConfig marks a value the box did not take.
                       For Each b In boxes.Where(Function(x) x.Name <> "SRXLrrxSysmode" Or (s(1) And &HFF) = 14)
                           Assert.True(b.Text <> "", b.Name & " got a text that is no item, setup " & s(1).ToString("X"))
                       Next
                   Next
                   closer.Stop()
               End Sub)
    End Sub

    ' Empties a combo box with its handlers unhooked (the WithEvents property set to Nothing and back).
    Private Shared Sub Clear(f As frmUSB, b As ComboBox)
        ' Finds the WithEvents property by the control's Name, so each checked box's Name must
        ' match its field's name.
        Dim p = GetType(frmUSB).GetProperty(b.Name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        p.SetValue(f, Nothing)
        ' In a DropDownList, SelectedIndex -1 also empties Text, so only a text that GetConfig
        ' sets can make it non-empty.
        b.SelectedIndex = -1
        p.SetValue(f, b)
    End Sub
End Class
