''' <summary>
''' Drives a real Form1 through its own controls to check that spans typed, edited, deleted or
''' cleared stay in step across the value table, the span combo and the drawn diagram. Each test
''' opens a form with Ouvrir, which sends every given text through a simulated Enter press. It then
''' sets combo selections and clicks buttons, and reads the results back through Valeurs, Colonnes
''' and Travees. The expected table texts use a comma as the decimal separator.
''' </summary>
Public Class Form1Tests

    ' A new Form1, shown so that its Load runs, as the program starts it.
    Private Function Ouvrir(ParamArray travees() As String) As WindowsApplication1.Form1
        Dim f As New WindowsApplication1.Form1()
        f.Show()
        For Each t In travees
            f.ZoneSaisie.Text = t
            ' OnKeyPress is protected on Control, so reflection calls it to raise KeyPress with
            ' Enter (char 13) on ZoneSaisie as a typed key would; setting Text alone raises no key
            ' event.
            GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.ZoneSaisie, {New KeyPressEventArgs(ChrW(13))})
        Next
        Return f
    End Function

    Private Function Valeurs(f As WindowsApplication1.Form1) As String()
        ' Reads only the first row, and Skip(1) drops the item's own first-column text, leaving
        ' one string per span.
        Return f.ListViewValeurs.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Skip(1).Select(Function(s) s.Text).ToArray()
    End Function

    Private Function Colonnes(f As WindowsApplication1.Form1) As String()
        ' Skip(1) drops the first header, so an empty array means the table has no span columns.
        Return f.ListViewValeurs.Columns.Cast(Of ColumnHeader)().Skip(1).Select(Function(c) c.Text).ToArray()
    End Function

    Private Function Travees(f As WindowsApplication1.Form1) As String()
        Return f.ComboBox1.Items.Cast(Of String)().ToArray()
    End Function

    ' Closes the message box that the next click opens, as a user would.
    Private Sub FermerLeMessage(f As WindowsApplication1.Form1)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               ' ToArray copies the list before Close changes OpenForms; the timer
                               ' stops only once another form exists, so it keeps polling every
                               ' 200 ms until the box appears.
                               For Each m In Application.OpenForms.Cast(Of Form)().Where(Function(o) o IsNot f).ToArray()
                                   t.Stop()
                                   m.Close()
                               Next
                           End Sub
        ' Started before the click because a modal message box blocks PerformClick until closed,
        ' while the box's own message loop still runs the Tick.
        t.Start()
    End Sub

    ' The form as Effacement leaves it: no span in the table, the combo or the diagram.
    Private Sub EstVide(f As WindowsApplication1.Form1)
        Assert.Empty(Colonnes(f))
        Assert.Empty(Travees(f))
        Assert.Null(f.Dessin.Image)
        Assert.Equal("1", f.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub EnterAddsSpansToTableComboAndDiagram()
        Using f = Ouvrir("3.5", "4")
            Assert.Equal({"Valeur 1", "Valeur 2"}, Colonnes(f))
            Assert.Equal({"3,5", "4,0"}, Valeurs(f))
            Assert.Equal({"1", "2"}, Travees(f))
            Assert.Equal("3", f.TextBox1.Text)
            ' Worked number: spans 3.5 and 4 are expected to give (4+4+2)*22+30 = 250 pixels, so
            ' 3.5 counts as 4 in the width.
            Assert.Equal((4 + 4 + 2) * 22 + 30, f.Dessin.Image.Width)
        End Using
    End Sub

    <Fact>
    Public Sub PickingASpanShowsItsLength()
        Using f = Ouvrir("3.5", "4")
            f.ComboBox1.SelectedIndex = 1
            Assert.Equal("4,0", f.LongueurModifier.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ConfirmerChangesThePickedSpanAndAnnulerChangesNothing()
        Using f = Ouvrir("3.5", "4")
            f.ComboBox1.SelectedIndex = 0
            f.ButtonModifier.PerformClick()
            f.LongueurModifier.Text = "x"
            FermerLeMessage(f)
            ' "x" is not a number, so the click is expected to show a message, keep Confirmer
            ' enabled and leave the values unchanged.
            f.ButtonConfirmer.PerformClick()
            Assert.True(f.ButtonConfirmer.Enabled)
            Assert.Equal({"3,5", "4,0"}, Valeurs(f))

            f.LongueurModifier.Text = "6"
            f.ButtonConfirmer.PerformClick()
            Assert.Equal({"6", "4,0"}, Valeurs(f))
            Assert.Equal((6 + 4 + 2) * 22 + 30, f.Dessin.Image.Width)

            f.ButtonModifier.PerformClick()
            f.LongueurModifier.Text = "9"
            ' Annuler must discard the "9", disable Confirmer and re-enable the combo.
            f.ButtonAnnuler.PerformClick()
            Assert.False(f.ButtonConfirmer.Enabled)
            Assert.True(f.ComboBox1.Enabled)
            Assert.Equal({"6", "4,0"}, Valeurs(f))
            Assert.Equal((6 + 4 + 2) * 22 + 30, f.Dessin.Image.Width)
        End Using
    End Sub

    <Fact>
    Public Sub EffacerLeTousEmptiesTheForm()
        Using f = Ouvrir("3.5", "4")
            f.EffacerDessin.PerformClick()
            EstVide(f)
        End Using
    End Sub

    <Fact>
    Public Sub SupprimerDeletesThePickedSpan()
        Using f = Ouvrir("3", "4", "5")
            f.ComboBox1.SelectedIndex = 1
            f.Supprimer.PerformClick()
            Assert.Equal({"Valeur 1", "Valeur 2"}, Colonnes(f))
            Assert.Equal({"3", "5"}, Valeurs(f))
            Assert.Equal({"1", "2"}, Travees(f))
            ' TextBox1 is expected to show the next span number: two spans remain, so it reads
            ' "3".
            Assert.Equal("3", f.TextBox1.Text)
            Assert.Equal((3 + 5 + 2) * 22 + 30, f.Dessin.Image.Width)

            f.ComboBox1.SelectedIndex = 0
            f.Button1.PerformClick()
            Assert.Equal({"Valeur 1"}, Colonnes(f))
            Assert.Equal({"5"}, Valeurs(f))
            Assert.Equal({"1"}, Travees(f))
        End Using
    End Sub

    <Fact>
    Public Sub SupprimerOfTheOnlySpanEmptiesTheForm()
        Using f = Ouvrir("3")
            f.ComboBox1.SelectedIndex = 0
            f.Supprimer.PerformClick()
            ' Deleting the last span must reset TextBox1 to "1" as well as emptying every view.
            EstVide(f)
        End Using
    End Sub

End Class
