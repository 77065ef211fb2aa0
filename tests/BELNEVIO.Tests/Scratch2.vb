Imports BELNEVIO
Public Class Scratch2
    Function Combos(c As Control) As ComboBox()
        Return c.Controls.Find("", True).OfType(Of ComboBox).ToArray()
    End Function
    Function AllOf(Of T As Control)(c As Control) As List(Of T)
        Dim l As New List(Of T)
        For Each ch As Control In c.Controls
            If TypeOf ch Is T Then l.Add(DirectCast(ch, T))
            l.AddRange(AllOf(Of T)(ch))
        Next
        Return l
    End Function
    <Fact> Sub BoxPick()
        Dim b As New Box With {.Dropdowns = 1, .Labels = 1, .setDropdowns = {" 0, 40, 80"}, .setTexts = {"Debounce (ns)"}}
        Dim host = UI.Host(b)
        Dim n As Integer
        AddHandler b.dropdownEdit, Sub() n += 1
        b.set_dropVals(0, {" 0", " 40", " 80", " 120"})
        AllOf(Of ComboBox)(b)(0).SelectedIndex = 3
        Assert.Equal(1, n) : Assert.Equal(3, b.index(0))
        Assert.Equal(4, AllOf(Of ComboBox)(b)(0).Items.Count)
    End Sub
    <Fact> Sub BoxClickable()
        Dim b As New box_clickable
        b.Dropdowns = 0 : b.Labels = 3
        b.setPopupDropdowns = {"a,b", "c,d,e"} : b.setPopupTexts = {"Timing", "Action"} : b.setTexts = {"FLAGIN", "Timing", "Action"}
        Dim host = UI.Host(b)
        Dim ev As String = ""
        AddHandler b.boxChange1, Sub() ev &= "1"
        AddHandler b.boxChange2, Sub() ev &= "2"
        AddHandler b.values_changed, Sub() ev &= "v"
        ClickAndEdit(b, b.popup, Sub(p)
                                     AllOf(Of ComboBox)(p)(1).SelectedIndex = 2
                                 End Sub)
        Assert.Equal("2v", ev) : Assert.Equal(2, b.popup.index(1))
        Assert.Equal("e", AllOf(Of Label)(b).Select(Function(l) l.Text).ToArray()(2))
    End Sub
    <Fact> Sub MultiCombo()
        Dim m As New MultipleComboboxes With {.setAmount = 2, .setDropdowns = {"a,b", "c,d"}}
        Dim host = UI.Host(m)
        Dim n As Integer
        AddHandler m.comboChanged, Sub(s, e) n += 1
        AllOf(Of ComboBox)(m)(1).SelectedIndex = 1
        Assert.Equal(1, n) : Assert.Equal(1, m.s) : Assert.Equal(1, m.index(1))
    End Sub
    <Fact> Sub MultiCheck()
        Dim m As New multipleCheckboxes With {.setNumber = 3}
        Dim host = UI.Host(m)
        Dim n As Integer
        AddHandler m.checkStateChanged, Sub(s, e) n += 1
        Dim cbs = AllOf(Of CheckBox)(m)
        Dim k As Integer
        AddHandler cbs(2).CheckStateChanged, Sub(s, e) k += 1
        AddHandler cbs(2).CheckedChanged, Sub(s, e) k += 10
        ClickOn(cbs(2))
        n = n * 100 + k
        Assert.Equal("x", cbs.Count & cbs(2).Text & cbs(2).CheckState.ToString() & n) : Assert.Equal(2, m.s) : Assert.Equal(1, m.getState(2))
    End Sub
    <Fact> Sub Trim()
        Dim t As New trim_circuit With {.NumberOfTrims = 3, .setDropdowns = {"1,2,3", "4,5", "6,7"}}
        Dim host = UI.Host(t)
        Dim n As Integer
        AddHandler t.trimEdited, Sub(s, e) n += 1
        AllOf(Of ComboBox)(t)(2).SelectedIndex = 1
        Assert.Equal(1, n)
        Assert.Equal(1, t.value(t.s))
    End Sub
    <Fact> Sub TrimNoAmp()
        Dim t As New trim_circuit_noAmp With {.setDropdowns = {"1,2,3", "4,5", " ", " "}}
        Dim host = UI.Host(t)
        Dim n As Integer
        AddHandler t.trimEdited, Sub(s, e) n += 1
        AllOf(Of ComboBox)(t)(1).SelectedIndex = 1
        Assert.Equal(1, n) : Assert.Equal("1", t.get_value(t.s))
    End Sub
    <Fact> Sub Opamps()
        Dim a As New opamp_input With {.setDropdowns = {"1A", "2A", "3A"}}
        Dim g As New opamp_gain With {.setGainValues = {"x1", "x2"}}
        Dim t As New opamp_3inputs With {.setDropdowns = {"a,b", "c,d", "e,f"}}
        Dim host = UI.Host(a, g, t)
        Dim ev As String = ""
        AddHandler a.ocpEdited, Sub() ev &= "a"
        AddHandler g.gainEdited, Sub(s, e) ev &= "g"
        AddHandler t.valEdited, Sub(s, e) ev &= "t"
        AllOf(Of ComboBox)(a)(0).SelectedIndex = 2
        AllOf(Of ComboBox)(g)(0).SelectedIndex = 1
        AllOf(Of ComboBox)(t)(1).SelectedIndex = 1
        Assert.Equal("agt", ev) : Assert.Equal(2, a.index) : Assert.Equal(1, g.index) : Assert.Equal(1, t.s)
    End Sub
    <Fact> Sub OpampClickable()
        Dim c As New opamp_input_clickable With {.setPopupDropdowns = {"1A", "2A"}, .isFlipped = True}
        Dim host = UI.Host(c)
        Dim n As Integer
        AddHandler c.valsChanged, Sub() n += 1
        ClickAndEdit(c, c.popup, Sub(p) AllOf(Of ComboBox)(p)(0).SelectedIndex = 1)
        Assert.Equal(1, n) : Assert.Equal(1, c.popup.index)
    End Sub
End Class
