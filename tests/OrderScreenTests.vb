' The jobs of the order screen (frmComanda), from a tap on the free table T1 of the map.
Public Class OrderScreenTests

    ''' <summary>
    ''' Every test enters the order screen this way, so each order here is for the first table of
    ''' the map. The form is fetched from Handheld.Comanda only after the click.
    ''' </summary>
    Private Shared Function OpenOrder(ByVal main As frmMain) As frmComanda
        main.Tav1.PerformClick()
        Return Handheld.Comanda()
    End Function

    ' Menu, a course, a dish of it, then a button that adds it.
    Private Shared Sub Add(ByVal c As frmComanda, ByVal course As Button, ByVal dish As Integer, ByVal adder As Button)
        ' The screen has two views. On the menu btnInvia reads "Lista" and on the order list it
        ' reads "Invia", so this step returns to the menu first and Add works from either view.
        ' The adder can be btnAttesa because on the menu it adds one dish, while on the list the
        ' same button inserts a wait marker.
        If c.btnInvia.Text = "Invia" Then c.btnCucina.PerformClick()
        course.PerformClick()
        ' The course click refills ListaPiatti, so the dish index counts within that course: 0 in
        ' Antipasti is Bruschetta, and 0 and 1 in Primi are Lasagne and Carbonara.
        Handheld.Tap(c.ListaPiatti, dish)
        adder.PerformClick()
    End Sub

    ''' <summary>
    ''' Reads one sub-item column of every row, in list order. A row with fewer sub-items than index
    ''' makes SubItems throw.
    ''' </summary>
    Private Shared Function Column(ByVal list As ListView, ByVal index As Integer) As String()
        Return list.Items.Cast(Of ListViewItem).Select(Function(item) item.SubItems(index).Text).ToArray()
    End Function

    ''' <summary>
    ''' The menu shows only the courses the loaded data has. Two kitchen courses fill the first two
    ''' buttons, the third is blank and disabled, and the first course's dishes are listed at once.
    ''' </summary>
    <Fact>
    Public Sub MenuShowsTheCoursesAndTheirDishes()
        Using h As New Handheld
            h.StartLoaded(Sub(main)
                              Dim c = OpenOrder(main)
                              c.btnCucina.PerformClick()
                              Assert.Equal(New String() {"Cucina", "Bar"}, {c.TabCucina.Text, c.TabBar.Text})
                              Assert.Equal(New String() {"Antipasti", "Primi", ""}, {c.btnPiattoCucina_1.Text, c.btnPiattoCucina_2.Text, c.btnPiattoCucina_3.Text})
                              Assert.False(c.btnPiattoCucina_3.Enabled)
                              Assert.Equal("Bibite", c.btnMenuBar_1.Text)
                              Assert.Equal(New String() {"Bruschetta"}, Column(c.ListaPiatti, 1))
                              c.btnPiattoCucina_2.PerformClick()
                              Assert.Equal(New String() {"Lasagne", "Carbonara"}, Column(c.ListaPiatti, 1))
                              ' On the menu, btnInvia only switches to the order list. The form
                              ' stays visible, so this first press sends nothing.
                              Assert.Equal("Lista", c.btnInvia.Text)
                              c.btnInvia.PerformClick()
                              Assert.Equal(New String() {"Invia", "Attesa"}, {c.btnInvia.Text, c.btnAttesa.Text})
                              Assert.True(c.Visible)
                          End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub AggiungiAndTheQuantityButtonsAddTheChosenDish()
        Using h As New Handheld
            h.StartLoaded(Sub(main)
                              Dim c = OpenOrder(main)
                              ' On the menu, btnAttesa adds a single portion at the unit price,
                              ' 4,50, and the total is shown with a comma decimal.
                              Add(c, c.btnPiattoCucina_1, 0, c.btnAttesa)
                              Assert.Equal("4,50", c.lblTotaleConto.Text)
                              ' btn_2X adds quantity 2 at twice the unit price: Carbonara 2 × 9 =
                              ' 18.
                              Add(c, c.btnPiattoCucina_2, 1, c.btn_2X)
                              ' Column 8 holds the dish name, 10 the quantity and 9 the line
                              ' price, with one row per add in the order of adding.
                              Assert.Equal(New String() {"Bruschetta", "Carbonara"}, Column(c.listaPietanze, 8))
                              Assert.Equal(New String() {"1", "2"}, Column(c.listaPietanze, 10))
                              ' Lasagne at 5 gives 50, so its unit price is 10. Carbonara at 6 is
                              ' 54, and Lasagne at 7 is 70.
                              Add(c, c.btnPiattoCucina_2, 0, c.btn_5X)
                              Add(c, c.btnPiattoCucina_2, 1, c.btn_6x)
                              Add(c, c.btnPiattoCucina_2, 0, c.btn_7x)
                              ' A half portion costs the unit price less the PC's 30 percent.
                              Add(c, c.btnPiattoCucina_1, 0, c.btn_Dimezza)
                              ' The list shows the half portion as "1/2", while the database keeps
                              ' 0,5.
                              Assert.Equal("1/2", c.listaPietanze.Items(5).SubItems(10).Text)
                              Assert.Equal(New Decimal() {4.5D, 18D, 50D, 54D, 70D, 3.15D}, Column(c.listaPietanze, 9).Select(Function(p) CDec(p)).ToArray())
                              ' The total sums the line prices: 4,50 + 18 + 50 + 54 + 70 + 3,15 =
                              ' 199,65.
                              Assert.Equal("199,65", c.lblTotaleConto.Text)
                          End Sub)
            ' Each add is saved at once with order code 1, table code 1 and a prog rising from 1
            ' in adding order. prezzo holds the line total, not the unit price, and cod_piatto is
            ' 1 for Bruschetta, 2 for Lasagne and 3 for Carbonara.
            Assert.Equal(New String() {"1|1|1|1|4,5|1", "1|1|3|2|18|2", "1|1|2|5|50|3", "1|1|3|6|54|4", "1|1|2|7|70|5", "1|1|1|0,5|3,15|6"},
                         h.Rows("select codice, cod_tavolo, cod_piatto, quantita, prezzo, prog from comande order by prog").ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub CompattaMergesEqualLines()
        Using h As New Handheld
            h.StartLoaded(Sub(main)
                              Dim c = OpenOrder(main)
                              ' Two single Bruschetta lines and one Carbonara line are added.
                              ' Compatta works on the order list, hence the Invia press.
                              Add(c, c.btnPiattoCucina_1, 0, c.btnAttesa)
                              Add(c, c.btnPiattoCucina_1, 0, c.btnAttesa)
                              Add(c, c.btnPiattoCucina_2, 1, c.btnAttesa)
                              c.btnInvia.PerformClick()
                              c.btnCompatta.PerformClick()
                              ' Equal lines become one line with their quantities summed, in the
                              ' order each dish first appeared, and the total stays 9 + 9 = 18,00.
                              Assert.Equal(New String() {"Bruschetta", "Carbonara"}, Column(c.listaPietanze, 8))
                              Assert.Equal(New String() {"2", "1"}, Column(c.listaPietanze, 10))
                              Assert.Equal("18,00", c.lblTotaleConto.Text)
                          End Sub)
            ' The merged lines are saved with new progs 4 and 5, after the highest old prog 3. The
            ' merged Bruschetta line's prezzo is 9, two times 4,50.
            Assert.Equal(New String() {"1|2|9|4", "3|1|9|5"}, h.Rows("select cod_piatto, quantita, prezzo, prog from comande order by prog").ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub TheOrderIsEditedByEliminaSuGiuAttesaAndRaggruppa()
        Using h As New Handheld
            h.StartLoaded(Sub(main)
                              Dim c = OpenOrder(main)
                              Add(c, c.btnPiattoCucina_1, 0, c.btnAttesa)
                              Add(c, c.btnPiattoCucina_2, 1, c.btnAttesa)
                              c.btnInvia.PerformClick()
                              ' SU swaps the tapped row with the row above it, and Giu swaps it
                              ' with the row below.
                              Handheld.Tap(c.listaPietanze, 1)
                              c.btnSU.PerformClick()
                              Assert.Equal(New String() {"Carbonara", "Bruschetta"}, Column(c.listaPietanze, 8))
                              Handheld.Tap(c.listaPietanze, 0)
                              c.btnGiu.PerformClick()
                              Assert.Equal(New String() {"Bruschetta", "Carbonara"}, Column(c.listaPietanze, 8))
                              Handheld.Tap(c.listaPietanze, 1)
                              ' On the list, Attesa puts an ATTESA marker above the tapped row and
                              ' Raggruppa puts a RAGRUPPA marker the same way. Elimina removes
                              ' whatever row is tapped, marker or dish.
                              c.btnAttesa.PerformClick()
                              Assert.Equal(New String() {"Bruschetta", ATTESA, "Carbonara"}, Column(c.listaPietanze, 8))
                              Handheld.Tap(c.listaPietanze, 1)
                              c.btnElimina.PerformClick()
                              Handheld.Tap(c.listaPietanze, 1)
                              c.btnRaggruppa.PerformClick()
                              Assert.Equal(New String() {"Bruschetta", RAGRUPPA, "Carbonara"}, Column(c.listaPietanze, 8))
                              Handheld.Tap(c.listaPietanze, 2)
                              c.btnElimina.PerformClick()
                              Assert.Equal(New String() {"Bruschetta", RAGRUPPA}, Column(c.listaPietanze, 8))
                              ' Markers carry no price, so with Carbonara gone only Bruschetta's
                              ' 4,50 is left.
                              Assert.Equal("4,50", c.lblTotaleConto.Text)
                          End Sub)
            ' The markers add no row of their own to comande, and deleting Carbonara deleted its
            ' row.
            Assert.Equal("1", h.Rows("select cod_piatto from comande").Single())
        End Using
    End Sub

    <Fact>
    Public Sub VariantiAreChosenPricedAndSaved()
        Using h As New Handheld
            h.StartLoaded(Sub(main)
                              Dim c = OpenOrder(main)
                              ' Carbonara, dish 3 in the data, is the line whose variants are
                              ' edited.
                              Add(c, c.btnPiattoCucina_2, 1, c.btnAttesa)
                              c.btnInvia.PerformClick()
                              Handheld.Tap(c.listaPietanze, 0)
                              c.btnVariante.PerformClick()
                              Assert.True(c.pnlVarianti.Visible)
                              Assert.Equal(New String() {"Parmigiano", "Peperoncino"}, Column(c.ListaVariantiDisp, 3))
                              Handheld.Tap(c.ListaVariantiDisp, 0)
                              ' Piu marks the tapped variant "Con" and adds its price to the line
                              ' at once: Parmigiano lifts 9,00 to 10,00, and the total rises with
                              ' it.
                              c.btnVariantePiu.PerformClick()
                              Assert.Equal("Con", c.ListaVariantiDisp.Items(0).SubItems(4).Text)
                              Assert.Equal(New String() {"10,00", "10,00"}, {c.listaPietanze.Items(0).SubItems(9).Text, c.lblTotaleConto.Text})
                              c.btnVarianteNuova.PerformClick()
                              c.txtNewVariante.Text = "Senza sale"
                              ' A new variant is appended to the available list straight away,
                              ' before OK.
                              c.btnNewVariante.PerformClick()
                              Assert.Equal(New String() {"Parmigiano", "Peperoncino", "Senza sale"}, Column(c.ListaVariantiDisp, 3))
                              c.btnVarianteOK.PerformClick()
                              Assert.False(c.pnlVarianti.Visible)
                              ' Once OK closes the panel, column 11 flags that the line has
                              ' variants.
                              Assert.Equal("Si", c.listaPietanze.Items(0).SubItems(11).Text)
                          End Sub)
            ' The chosen variant is saved in piatti_varianti with its Con state, and the line's
            ' prezzo keeps the raised price.
            Assert.Equal("3|1|1|1|Con", h.Rows("select * from piatti_varianti").Single())
            Assert.Equal("Si|10", h.Rows("select variante, prezzo from comande").Single())
            ' The new variant is written once for each dish of the course, Lasagne 2 and Carbonara
            ' 3. Both rows share one code and have price 0.
            Assert.Equal(New String() {"10000|Senza sale|2|0", "10000|Senza sale|3|0"},
                         h.Rows("select codice, descrizione, cod_piatto, prezzo from varianti where codice >= 10000 order by cod_piatto").ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub InviaSendsTheOrderAndOccupiesTheTable()
        Using h As New Handheld
            h.StartLoaded(Sub(main)
                              Dim c = OpenOrder(main)
                              Add(c, c.btnPiattoCucina_2, 1, c.btnAttesa)
                              Add(c, c.btnPiattoCucina_1, 0, c.btnAttesa)
                              c.btnInvia.PerformClick()
                              c.txtNumCoperti.Value = 3
                              ' A wait marker moved up to the first row holds the dish below it.
                              Handheld.Tap(c.listaPietanze, 1)
                              c.btnAttesa.PerformClick()
                              Handheld.Tap(c.listaPietanze, 1)
                              c.btnSU.PerformClick()
                              Assert.Equal(New String() {ATTESA, "Carbonara", "Bruschetta"}, Column(c.listaPietanze, 8))
                              Handheld.Tap(c.listaPietanze, 1)
                              c.btnVariante.PerformClick()
                              Handheld.Tap(c.ListaVariantiDisp, 0)
                              c.btnVariantePiu.PerformClick()
                              c.btnVarianteOK.PerformClick()
                              ' The second Invia, pressed on the list, sends the order: the form
                              ' hides and the table turns red.
                              c.btnInvia.PerformClick()
                              Assert.False(c.Visible)
                              Assert.Equal(Color.Red, main.Tav1.BackColor)
                          End Sub)
            ' One file is written: the header, then one line per dish in list order, and then the
            ' variant line tying Parmigiano in state Con to its dish. Each dish line holds the
            ' handheld code, table number 11, waiter, covers 3, dish, quantity, prog and a wait
            ' flag, which is 1 only on Carbonara.
            Assert.Equal(New String() {"[ABC]", "[COMANDE]", "P1;11;1;3;3;1;1;1;", "P1;11;1;3;1;1;2;0;", "[VARIANTI]", "11;1;1;Con;Parmigiano;2;"}, h.SentFiles().Single())
            ' After sending, the local order and its variants are cleared, the table is stored as
            ' state 2 with 3 covers, and codici keeps the order code used, 1.
            Assert.Empty(h.Rows("select * from comande"))
            Assert.Empty(h.Rows("select * from piatti_varianti"))
            Assert.Equal("2|3", h.Rows("select stato, num_coperti from tavoli where codice = 1").Single())
            Assert.Equal("1", h.Rows("select codice from codici").Single())
        End Using
    End Sub

    <Fact>
    Public Sub ChiusuraDeletesTheUnsentOrderAfterAsking()
        Using h As New Handheld
            h.StartLoaded(Sub(main)
                              Dim c = OpenOrder(main)
                              Add(c, c.btnPiattoCucina_1, 0, c.btnAttesa)
                              c.btnInvia.PerformClick()
                              ' Queued answers are consumed in order by the confirmations. No
                              ' leaves the form open and the order intact.
                              h.Answers.Enqueue(MsgBoxResult.No)
                              c.btnChiusura.PerformClick()
                              Assert.True(c.Visible)
                              h.Answers.Enqueue(MsgBoxResult.Yes)
                              c.btnChiusura.PerformClick()
                              Assert.False(c.Visible)
                              ' Yes clears the order and the total and closes the form.
                              Assert.Equal("0,00", c.lblTotaleConto.Text)
                          End Sub)
            Assert.Equal("Ci sono delle ordinazioni. Cancellarle?", h.Messages.Last())
            Assert.Empty(h.Rows("select * from comande"))
            ' Closing deletes the order without sending anything.
            Assert.Empty(h.SentFiles())
        End Using
    End Sub

End Class
