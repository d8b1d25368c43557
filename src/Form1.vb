''' <summary>
''' Collects span lengths typed by the user and draws a beam schematic from them. Each span is kept
''' both as entered and rounded to whole metres. Pressing Enter in ZoneSaisie appends a span, which
''' adds a column to the one-row ListViewValeurs and a number to ComboBox1. Picking a number in
''' ComboBox1 sets Index, so that span can be edited or deleted. List slot n-1, ListView subitem n
''' and ComboBox entry n all mean span n, and after each change AfficheDessin redraws the whole
''' picture from the rounded list.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Holds the 1-based number of the span picked in ComboBox1, or -1 when none is picked. List
    ''' slots are Index - 1, while ListView subitems are Index because subitem 0 is a hidden
    ''' placeholder.
    ''' </summary>
    Dim Index As Integer
    ''' <summary>
    ''' Span lengths parsed from the one-decimal text, used to rebuild the table after a deletion.
    ''' </summary>
    Dim ListeValeursReelles As New List(Of Single)
    ''' <summary>
    ''' The same spans rounded to whole metres; only these drive the drawing.
    ''' </summary>
    Dim ListeValeursArrondies As New List(Of Integer)
    Dim Ecart As Integer

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Ecart = 22
        ListViewValeurs.Items.Clear()
        Index = -1

        ListViewValeurs.View = View.Details
        ListViewValeurs.GridLines = True
        ListViewValeurs.Scrollable = False
        ZoneSaisie.Select()

        ' Column 0 is a zero-width placeholder whose text is the single item's own text, so the
        ' first real span lands in subitem 1 and subitem numbers match span numbers.
        ListViewValeurs.Columns.Add("Valeur " & 0, 0, HorizontalAlignment.Center)
        ListViewValeurs.Items.Add("")
        ' Width starts at 0 and grows by 100 per span column; with scrolling off, the control
        ' shows exactly its columns.
        ListViewValeurs.Width = 0

        ' The count includes the placeholder column, so it is always one more than the number of
        ' spans.
        TextBox1.Text = ListViewValeurs.Columns.Count

    End Sub

    ''' <summary>
    ''' Taille is the total rounded length in metres. The picture is drawn off screen into a bitmap
    ''' sized to the resized Dessin and shown only at the end, so a partial drawing never appears.
    ''' </summary>
    Private Sub AfficheDessin()
        Dim Taille As Integer = 0
        Dim i As Integer
        For i = 0 To ListeValeursArrondies.Count - 1
            Taille = Taille + ListeValeursArrondies(i)
        Next

        'on réinitialisePictureBox
        Dessin.Image = Nothing
        'on redéfinit sa largeur à la valeur en pixel de la somme des travées (*Ecart car 22 pixels=1m)
        Dessin.Width = (Taille + 2) * Ecart + 30
        'on oblige le PiCture à se rafraichir
        Dessin.Refresh()


        'On créer un Picturebox "mémoire" (pour dessiner avant de completement afficher) avec les dimension du PictureBox d'Affichage
        Dim PictMemoire As New Bitmap(Dessin.Width, Dessin.Height)
        'On créer un objet Graphique pour dessiner dans ce PictureBox "mémoire"
        Dim GraphiqueMemoire As Graphics = Graphics.FromImage(PictMemoire)
        With GraphiqueMemoire

            'on trace les lignes: supérieure, medianne, infèrieur du schéma
            Dim posHaut = 20
            Dim posMilieu = 50
            ' Example: spans of 3 and 4 give Taille = 7, so Dessin becomes (7 + 2) * 22 + 30 = 228
            ' pixels wide and these lines run from x = 20 to 20 + 7 * 22 = 174.
            .DrawLine(New Pen(New SolidBrush(Color.Black), 1), 20, posHaut, 20 + Taille * Ecart, posHaut)
            .DrawLine(New Pen(New SolidBrush(Color.Black), 1), 20, posMilieu, 20 + Taille * Ecart, posMilieu)
            .DrawLine(New Pen(New SolidBrush(Color.Black), 1), 20, posMilieu + 40, 20 + Taille * Ecart, posMilieu + 40)

            'on trace les appuis et la flèche directionnelle
            Dim PosX As Integer 'position en X des appuis
            ' Draws one tick and marker per whole metre, both ends included, which makes Taille +
            ' 1 of them; with Taille = 7 that is eight, at x = 20, 42, ... 174.
            For k As Integer = 0 To Taille
                PosX = k * Ecart + 20 'ex 1m=22+20pixel
                'on trace la ligne verticale de l'appui
                .DrawLine(New Pen(New SolidBrush(Color.Black), 1), PosX, posHaut, PosX, posMilieu)
                'on trace les triangles (appuis simples)
                .FillPolygon(New SolidBrush(Color.Black), New Point() {New Point(PosX, posMilieu + 2), New Point(PosX - 5, posMilieu - 12), New Point(PosX, posMilieu - 8), New Point(PosX + 4, posMilieu - 12), New Point(PosX, posMilieu + 2)})
            Next
            Dim pen As New Pen(Color.Black, 1)
            ' The outline triangle and the arrowhead opening right at x = 20 mark the start of the
            ' first span; the loop below adds the same at each span end.
            .DrawPolygon(pen, New Point() {New Point(20, posMilieu), New Point(12, posMilieu + 15), New Point(28, posMilieu + 15), New Point(20, posMilieu)})
            Dim penflèche As New Pen(Color.Black, 2)
            .DrawLine(penflèche, 20, posMilieu + 40, 25, posMilieu + 35)
            .DrawLine(penflèche, 20, posMilieu + 40, 25, posMilieu + 45)
            PosX = 20

            'on trace les appuis de la flèche directionnelle
            Dim j As Integer
            ' PosX accumulates span ends from x = 20 while j keeps the current span's start, so
            ' each label sits between j and PosX.
            For i = 0 To ListeValeursArrondies.Count - 1
                j = PosX
                PosX = PosX + (ListeValeursArrondies(i) * Ecart) 'recupère l'abcisse en fonction de la travée
                .DrawPolygon(pen, New Point() {New Point(PosX, posMilieu), New Point(PosX - 8, posMilieu + 15), New Point(PosX + 8, posMilieu + 15), New Point(PosX, posMilieu)})
                ' Heads toward PosX - 5 close the current span's dimension arrow; heads toward
                ' PosX + 5 open the next one, which is why the last pair is erased after the loop.
                .DrawLine(penflèche, PosX, posMilieu + 40, PosX - 5, posMilieu + 35)
                .DrawLine(penflèche, PosX, posMilieu + 40, PosX - 5, posMilieu + 45)
                .DrawLine(penflèche, PosX, posMilieu + 40, PosX + 5, posMilieu + 35)
                .DrawLine(penflèche, PosX, posMilieu + 40, PosX + 5, posMilieu + 45)
                ' The \ operator binds looser than *, so the offset is (length * Ecart) \ 2. For a
                ' 3 m span that is 66 \ 2 = 33, putting "L1" at j + 23 and the length at j + 21.
                .DrawString("L" & (i + 1).ToString, New Font("Microsoft Sans Serif", 10, FontStyle.Regular, GraphicsUnit.Point), Brushes.Black, New Point(j + ListeValeursArrondies(i) * Ecart \ 2 - 10, posMilieu + 20))
                .DrawString(ListeValeursArrondies(i), New Font("Microsoft Sans Serif", 10, FontStyle.Regular, GraphicsUnit.Point), Brushes.Black, New Point(j + ListeValeursArrondies(i) * Ecart \ 2 - 12, posMilieu + 45))
            Next

            'on efface la dernière frèche
            Dim pencache As New Pen(Dessin.BackColor, 2)
            ' After the loop PosX is the last support, where no span follows, so its opening head
            ' is overdrawn in Dessin's background colour.
            .DrawLine(pencache, PosX, posMilieu + 40, PosX + 5, posMilieu + 35)
            .DrawLine(pencache, PosX, posMilieu + 40, PosX + 5, posMilieu + 45)
        End With
        Dessin.Image = PictMemoire
    End Sub

    Private Sub ZoneSaisie_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ZoneSaisie.KeyPress
        ' Only Enter acts; any other key is left to normal typing.
        If e.KeyChar <> Convert.ToChar(Keys.Return) Then
            Exit Sub
        Else
            ComboBox1.Enabled = True
            Try
                Dim Nombredecimal As Integer = 1
                ' The parse uses the current culture, so turning dots into commas lets a dot be
                ' typed where the comma is the decimal separator.
                Dim ChiffreR As Double = Convert.ToDouble(ZoneSaisie.Text.Replace(".", ","))
                Dim Arrondi As String = "N" & Nombredecimal.ToString
                ' The box is rewritten with one decimal, and this text is what gets stored and
                ' shown, so typing 3.46 stores 3.5.
                ZoneSaisie.Text = ChiffreR.ToString(Arrondi)

                ' A span is appended only when nothing is picked; otherwise the typed value is
                ' dropped, the picture is just redrawn, and the pick is cleared below.
                If Index = -1 Then
                    ListeValeursReelles.Add(Convert.ToSingle(ZoneSaisie.Text))
                    ' Math.Round sends halves to the even neighbour, so 2.5 gives 2 and 3.5 gives
                    ' 4.
                    ListeValeursArrondies.Add(Math.Round(Convert.ToDouble(ZoneSaisie.Text)))
                    ListViewValeurs.Columns.Add("Valeur " & ListeValeursReelles.Count.ToString, 100, HorizontalAlignment.Center)
                    ListViewValeurs.Items(0).SubItems.Add(ZoneSaisie.Text)
                    ListViewValeurs.Width = ListViewValeurs.Width + 100
                    ComboBox1.Items.Add(ListeValeursReelles.Count.ToString)

                    TextBox1.Text = ListViewValeurs.Columns.Count
                End If

                'appel procédure affichage dessin
                AfficheDessin()

            Catch
                MessageBox.Show("La valeur entrée n'est pas numérique")
            End Try
            ' Runs after success and after the error message alike, so the box is emptied and any
            ' pick forgotten.
            ZoneSaisie.Text = String.Empty
            Index = -1
        End If
    End Sub

    ''' <summary>
    ''' Enters edit mode, in which ComboBox1 is locked so Index cannot change while LongueurModifier
    ''' is edited.
    ''' </summary>
    Private Sub ButtonModifier_Click(sender As Object, e As EventArgs) Handles ButtonModifier.Click
        ButtonConfirmer.Enabled = True
        ButtonAnnuler.Enabled = True
        ComboBox1.Enabled = False
        ZoneSaisie.Enabled = False
        ButtonModifier.Enabled = False
        Supprimer.Enabled = False
    End Sub

    ''' <summary>
    ''' With no pick this does nothing and edit mode stays on.
    ''' </summary>
    Private Sub ButtonConfirmer_Click(sender As Object, e As EventArgs) Handles ButtonConfirmer.Click
        If Index <> -1 Then
            Try
                ' Unlike entry, there is no dot-to-comma step here, and the table cell is written
                ' only after both parses succeed.
                ListeValeursReelles(Index - 1) = Convert.ToSingle(LongueurModifier.Text)
                ListeValeursArrondies(Index - 1) = Math.Round(Convert.ToDouble(LongueurModifier.Text))
            Catch
                ' Text that does not parse changes nothing, and the form stays in edit mode.
                MessageBox.Show("La valeur entrée n'est pas numérique")
                Exit Sub
            End Try
            ' The cell takes the text exactly as typed, without the one-decimal formatting used on
            ' entry.
            ListViewValeurs.Items(0).SubItems(Index).Text = LongueurModifier.Text

            'appel procédure affichage dessin
            AfficheDessin()

            ComboBox1.Enabled = True
            ZoneSaisie.Enabled = True
            ButtonModifier.Enabled = True
            Supprimer.Enabled = True
            ButtonConfirmer.Enabled = False
            ButtonAnnuler.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Leaves edit mode without applying LongueurModifier; lists, table and drawing are untouched.
    ''' </summary>
    Private Sub ButtonAnnuler_Click(sender As Object, e As EventArgs) Handles ButtonAnnuler.Click
        ComboBox1.Enabled = True
        ZoneSaisie.Enabled = True
        ButtonModifier.Enabled = True
        Supprimer.Enabled = True
        ButtonConfirmer.Enabled = False
        ButtonAnnuler.Enabled = False
    End Sub

    ''' <summary>
    ''' Deletes span Index, then rebuilds the table and ComboBox1 from ListeValeursReelles, so later
    ''' spans move down a number: removing span 2 of 3 makes the old span 3 become span 2.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Index <> -1 Then
            ListeValeursReelles.RemoveAt(Index - 1)
            ListeValeursArrondies.RemoveAt(Index - 1)

            Dim i As Integer
            ' Clear drops columns as well as items, so the placeholder column and empty item must
            ' be rebuilt before any span column.
            ListViewValeurs.Clear()
            ComboBox1.Items.Clear()

            ListViewValeurs.Columns.Add("Valeur " & 0, 0, HorizontalAlignment.Center)
            ListViewValeurs.Items.Add("")
            ListViewValeurs.Width = 0

            ' When the last span is gone, Effacement resets everything and removes the picture
            ' instead of drawing an empty beam.
            If ListeValeursReelles.Count = 0 Then
                Effacement()
            Else

                For i = 0 To ListeValeursReelles.Count - 1
                    ListViewValeurs.Columns.Add("Valeur " & (i + 1).ToString, 100, HorizontalAlignment.Center)
                    ' Rebuilt cells use Single.ToString rather than the one-decimal format, so a
                    ' span shown as 3,0 now shows as 3.
                    ListViewValeurs.Items(0).SubItems.Add(ListeValeursReelles(i).ToString)
                    ListViewValeurs.Width = ListViewValeurs.Width + 100
                    ComboBox1.Items.Add((i + 1).ToString)
                Next
                TextBox1.Text = ListViewValeurs.Columns.Count

                'appel procédure affichage dessin
                AfficheDessin()
            End If

            ZoneSaisie.Text = String.Empty
        End If
        ' Reset on every path, including when nothing was picked.
        Index = -1
    End Sub
    ''' <summary>
    ''' Returns the form to its load-time state: empty lists, placeholder-only table, no pick and no
    ''' picture.
    ''' </summary>
    Private Sub Effacement()
        ListViewValeurs.Clear()
        ListeValeursReelles.Clear()
        ListeValeursArrondies.Clear()
        ComboBox1.Items.Clear()

        ListViewValeurs.Columns.Add("Valeur " & 0, 0, HorizontalAlignment.Center)
        ListViewValeurs.Items.Add("")
        ListViewValeurs.Width = 0

        Index = -1
        Dessin.Image = Nothing
        TextBox1.Text = ListViewValeurs.Columns.Count
    End Sub

    Private Sub EffacerDessin_Click(sender As Object, e As EventArgs) Handles EffacerDessin.Click
        Effacement()
    End Sub

    Private Sub Supprimer_Click(sender As Object, e As EventArgs) Handles Supprimer.Click
        ' Supprimer deletes the picked span and rebuilds the table as Button1 does.
        Button1_Click(sender, e)
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ButtonModifier.Enabled = True
        ' An empty choice disables the delete and edit controls and clears Index; ButtonModifier
        ' is enabled either way.
        If ComboBox1.Text <> "" Then
            Supprimer.Enabled = True
            LongueurModifier.Enabled = True
            Button1.Enabled = True
        Else
            Supprimer.Enabled = False
            LongueurModifier.Enabled = False
            Button1.Enabled = False
            Index = -1
            Exit Sub
        End If
        ' Entries are the span numbers as text, so choosing "2" gives Index 2, subitem 2 and list
        ' slot 1.
        Index = Math.Round(Convert.ToDouble(ComboBox1.Text))
        LongueurModifier.Text = ListViewValeurs.Items(0).SubItems(Index).Text
    End Sub

End Class
