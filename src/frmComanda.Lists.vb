' Loads the order form's buttons and lists from the SQL Server Compact database on the shared
' connection ModVar.cnTalrenia, and computes next identifiers for new rows. LoadMenu writes the
' menu rows onto TabCuinaBar's pages and calls LoadPortate once per page to fill that page's
' course buttons. LoadPiatti, CreateMyListVarianti and the two CreateMyListaPietanze overloads
' rebuild ListViews from dishes, variants and order rows. The Get functions read a MAX from a
' table and return the next value, or -1 on any error. Every loader returns Boolean, reports
' SqlCeException through TalreniaData.ShowErrors and other exceptions in a message box, while the
' Get functions write other exceptions to the console.
Imports System.Data.SqlServerCe

Partial Public Class frmComanda
    Inherits System.Windows.Forms.Form

#Region " Codice generato da Progettazione Windows Form "

#End Region

    ''' <summary>
    ''' Fills one tab page per menu row, in reader order, with the description as the caption and
    ''' the code in Tag, then loads that page's course buttons. The page index advances for every
    ''' row, so a row with a null description still uses up a page and leaves that page as it was.
    ''' More menu rows than pages make TabPages(conta_tab) throw, and the general Catch turns that
    ''' into a False result.
    ''' </summary>
    Public Function LoadMenu() As Boolean

        Dim cmd As SqlCeCommand = Nothing
        Dim rsd As SqlCeDataReader = Nothing
        Dim strSQL As String = ""
        Dim conta_tab As Integer = 0

        ' True unless an exception is caught below or a tab's courses fail to load.
        LoadMenu = True

        Try

            'carico tutte le portate
            strSQL = "Select codice, descrizione from menu"

            cmd = New SqlCeCommand(strSQL, ModVar.cnTalrenia)
            rsd = cmd.ExecuteReader()

            conta_tab = 0

            While rsd.Read

                If Not rsd.IsDBNull(1) Then

                    Me.TabCuinaBar.TabPages(conta_tab).Text = rsd.GetValue(1).ToString

                    'assegno il codice
                    Me.TabCuinaBar.TabPages(conta_tab).Tag = rsd.GetValue(0).ToString

                    'carico le sue portate
                    If Not LoadPortate(conta_tab, rsd.GetValue(0).ToString()) Then LoadMenu = False


                End If

                ' Incremented outside the null check so page N always matches the Nth menu row.
                conta_tab = conta_tab + 1

            End While

            ' Returns the form to the order view. LoadPiatti_old sets the opposite state, with the
            ' caption "Lista" and pnlPiatti in front.
            Me.btnInvia.Text = "Invia"
            Me.pnlPiatti.SendToBack()
            Me.pnlComanda.BringToFront()

            'carico la prima portata
            ModVar.CODICE_PORTATA = Me.btnPiattoCucina_1.Tag

            ' On success both objects are disposed here. The Finally disposes the reader again, so
            ' it is also released when the query throws.
            cmd.Dispose()
            rsd.Dispose()

        Catch myex As System.Data.SqlServerCe.SqlCeException

            Call TalreniaData.ShowErrors(myex)
            LoadMenu = False

        Catch ex As Exception

            MessageBox.Show(ex.Message, "RistoPalm")
            LoadMenu = False

        Finally

            If rsd IsNot Nothing Then rsd.Dispose()

        End Try


    End Function


    ''' <summary>
    ''' Fills the buttons of page idxTab with the courses of menu tipo_menu, ordered by ordine,
    ''' starting at the last control index and working down to 0. It then clears and disables every
    ''' lower index left over. It assumes the page's Controls collection holds exactly the buttons
    ''' at indices 0 to NUMERO_BOTTONI_X_TAB - 1. Example: with 10 buttons and 7 courses, controls 9
    ''' to 3 get courses 1 to 7 and controls 2 to 0 are blanked.
    ''' </summary>
    Private Function LoadPortate(ByVal idxTab As Integer, ByVal tipo_menu As String) As Boolean

        Dim cmd As SqlCeCommand = Nothing
        Dim rsd As SqlCeDataReader = Nothing
        Dim strSQL As String = ""
        Dim conta_bottoni As Integer
        Dim conta_bottoni_disable As Integer

        conta_bottoni = ModVar.NUMERO_BOTTONI_X_TAB - 1

        LoadPortate = True

        Try

            'carico tutte le portate
            strSQL = "Select codice, descrizione from portate where cod_menu = @cod_menu"
            strSQL = strSQL & " order by ordine"

            cmd = New SqlCeCommand(strSQL, ModVar.cnTalrenia)
            cmd.Parameters.AddWithValue("@cod_menu", tipo_menu)
            rsd = cmd.ExecuteReader()

            ' VB And does not short-circuit, so Read runs before the counter test. Once the
            ' buttons run out, one more row is read and dropped. Courses beyond the button count
            ' are never shown.
            While rsd.Read And conta_bottoni >= 0

                ' A course with a null description still uses up a button index, and that button
                ' keeps its previous tag, text and enabled state.
                If Not rsd.IsDBNull(1) Then

                    Me.TabCuinaBar.TabPages(idxTab).Controls(conta_bottoni).Tag = rsd.GetValue(0).ToString
                    Me.TabCuinaBar.TabPages(idxTab).Controls(conta_bottoni).Text = rsd.GetValue(1).ToString
                    Me.TabCuinaBar.TabPages(idxTab).Controls(conta_bottoni).Enabled = True

                End If

                conta_bottoni = conta_bottoni - 1

            End While

            'abilito solo i btn che hanno tag 
            For conta_bottoni_disable = conta_bottoni To 0 Step -1

                ' conta_bottoni is now the highest unfilled index. If every button was used it is
                ' -1 and this loop does nothing.
                Me.TabCuinaBar.TabPages(idxTab).Controls(conta_bottoni_disable).Tag = ""
                Me.TabCuinaBar.TabPages(idxTab).Controls(conta_bottoni_disable).Text = ""
                Me.TabCuinaBar.TabPages(idxTab).Controls(conta_bottoni_disable).Enabled = False

            Next

            cmd.Dispose()
            rsd.Dispose()

        Catch myex As System.Data.SqlServerCe.SqlCeException

            Call TalreniaData.ShowErrors(myex)
            LoadPortate = False

        Catch ex As Exception

            MessageBox.Show(ex.Message, "RistoPalm")
            LoadPortate = False

        Finally

        End Try

    End Function

    ''' <summary>
    ''' Lists the dishes of one course in ListaPiatti, with codice as the item text and descrizione
    ''' as subitem 1. The result is False when the course has no dishes or on error. A null
    ''' descrizione adds no subitem, so that row shows only its code.
    ''' </summary>
    Public Function LoadPiatti(ByVal cod_portata As Integer) As Boolean

        Dim cmd As SqlCeCommand = Nothing
        Dim rsd As SqlCeDataReader = Nothing
        Dim strSQL As String
        Dim fc As Integer

        'resetto la lista dei piatti
        ListaPiatti.Items.Clear()

        Me.ListaPiatti.View = View.Details
        Me.ListaPiatti.FullRowSelect = True

        Try

            strSQL = "Select codice, descrizione from piatti where cod_portata =" & cod_portata

            cmd = New SqlCeCommand(strSQL, ModVar.cnTalrenia)
            rsd = cmd.ExecuteReader

            ' Only columns 0 and 1 are handled. Any further column in the select would be read by
            ' the loop and ignored.
            fc = rsd.FieldCount

            While rsd.Read

                'aggiungo l'articolo
                Dim objList As ListViewItem = New ListViewItem

                'carico tutte le colonne che nn sono virtuali
                For ContaColonne As Integer = 0 To fc - 1 Step 1

                    Select Case ContaColonne

                        Case 0

                            If Not rsd.IsDBNull(ContaColonne) Then
                                objList.Text = rsd.GetValue(ContaColonne).ToString
                            End If

                        Case 1

                            If Not rsd.IsDBNull(ContaColonne) Then
                                objList.SubItems.Add(rsd.GetValue(ContaColonne).ToString)
                            End If

                    End Select

                Next

                ListaPiatti.Items.Add(objList)

            End While

            If ListaPiatti.Items.Count = 0 Then

                LoadPiatti = False

            Else

                LoadPiatti = True

            End If

            cmd.Dispose()
            rsd.Dispose()

        Catch myex As System.Data.SqlServerCe.SqlCeException

            Call TalreniaData.ShowErrors(myex)
            LoadPiatti = False

        Catch ex As Exception

            MessageBox.Show(ex.Message, "RistoPalm")
            LoadPiatti = False

        Finally

        End Try
    End Function

    ' in disuso
    Public Function LoadPiatti_old(ByVal cod_portata As Integer) As Boolean

        Dim cmd As SqlCeCommand = Nothing
        Dim rsd As SqlCeDataReader = Nothing
        Dim strSQL As String = ""
        Dim conta_bottoni As Integer
        Dim conta_bottoni_disable As Integer

        ' Same downward fill as LoadPortate, but over the buttons of pnlPiatti, sized by
        ' NUMERO_BOTTONI_PIATTI.
        conta_bottoni = ModVar.NUMERO_BOTTONI_PIATTI - 1

        LoadPiatti_old = True

        Try

            ' Suspending layout while many buttons change lets the panel lay out once at
            ' ResumeLayout instead of once per change.
            Me.pnlPiatti.SuspendLayout()

            strSQL = "Select codice, descrizione from piatti where cod_portata =" & cod_portata

            cmd = New SqlCeCommand(strSQL, ModVar.cnTalrenia)
            rsd = cmd.ExecuteReader()

            While rsd.Read And conta_bottoni >= 0

                If Not rsd.IsDBNull(1) Then

                    Me.pnlPiatti.Controls(conta_bottoni).Tag = rsd.GetValue(0).ToString

                    ' A description longer than 60 characters is cut to its first 20. For example,
                    ' 75 characters become 20, while one of 21 to 60 characters is kept whole.
                    If rsd.GetValue(1).ToString.Length > 60 Then

                        Me.pnlPiatti.Controls(conta_bottoni).Text = rsd.GetValue(1).ToString.Remove(20, rsd.GetValue(1).ToString.Length - 20)

                    Else
                        Me.pnlPiatti.Controls(conta_bottoni).Text = rsd.GetValue(1).ToString
                    End If

                    Me.pnlPiatti.Controls(conta_bottoni).Enabled = True

                End If

                conta_bottoni = conta_bottoni - 1

            End While

            'abilito solo i btn che hanno tag 
            For conta_bottoni_disable = conta_bottoni To 0 Step -1

                ' Clearing moves downward and stops at the first button that already has empty
                ' text, on the basis that lower buttons were cleared by an earlier call. Example:
                ' the previous course filled 9 to 4 and this one fills 9 to 6, so 5 and 4 are
                ' cleared and the loop stops at 3.
                If Me.pnlPiatti.Controls(conta_bottoni_disable).Text = "" Then
                    Exit For
                Else
                    Me.pnlPiatti.Controls(conta_bottoni_disable).Text = ""
                    Me.pnlPiatti.Controls(conta_bottoni_disable).Tag = ""
                    Me.pnlPiatti.Controls(conta_bottoni_disable).Enabled = False
                End If

            Next

            Me.pnlPiatti.ResumeLayout()

            cmd.Dispose()
            rsd.Dispose()

            'modifico la gui
            Me.pnlPiatti.BringToFront()

            ' Puts the form in dish-picking mode. The send button reads "Lista", the editing
            ' buttons are disabled and btnAttesa becomes "Aggiungi". LoadMenu later resets
            ' btnInvia to "Invia" and brings pnlComanda to the front.
            Me.btnInvia.Text = "Lista"
            Me.btnVariante.Enabled = False
            Me.btnElimina.Enabled = False
            Me.btnCompatta.Enabled = False
            Me.btnChiusura.Enabled = False
            Me.btnAttesa.Text = "Aggiungi"
            Me.btnAttesa.Font = New Font(FontFamily.GenericSansSerif, 9, FontStyle.Bold)
            Me.btnRaggruppa.Enabled = False
            Me.btnSU.Enabled = False
            Me.btnGiu.Enabled = False


        Catch myex As System.Data.SqlServerCe.SqlCeException

            Call TalreniaData.ShowErrors(myex)
            LoadPiatti_old = False

        Catch ex As Exception

            MessageBox.Show(ex.Message, "RistoPalm")
            LoadPiatti_old = False

        Finally

        End Try


    End Function


    ''' <summary>
    ''' Lists every variant defined for dish cod_piatto. Each variant is left-joined to the
    ''' piatti_varianti row for the same dish, the current ModVar.CODICE_COMANDA and line prog, so
    ''' p.stato is null, shown as an empty cell, for variants not applied to that line. Every column
    ''' adds exactly one cell, so SubItems(i) is select column i: 0 cod_piatto, 1 codice, 2 prezzo,
    ''' 3 descrizione, 4 stato. It returns True even when the dish has no variants and False only on
    ''' an exception.
    ''' </summary>
    Private Function CreateMyListVarianti(ByVal cod_piatto As Integer, ByVal prog As String) As Boolean

        Dim cmd As SqlCeCommand = Nothing
        Dim rsd As SqlCeDataReader = Nothing
        Dim strSQL As String
        Dim fc As Integer

        CreateMyListVarianti = True

        'resetto la lista delle varianti
        ListaVariantiDisp.Items.Clear()

        Me.ListaVariantiDisp.FullRowSelect = True

        Try

            'cerco le varianti del piatto del prog selezionato
            strSQL = "Select v.cod_piatto, v.codice, v.prezzo, v.descrizione, p.stato "
            strSQL = strSQL & " from varianti v"
            strSQL = strSQL & " left outer join piatti_varianti p"
            strSQL = strSQL & " on (v.codice = p.cod_variante "
            strSQL = strSQL & " and p.cod_piatto = " & cod_piatto & ""
            strSQL = strSQL & " and p.cod_comanda = " & ModVar.CODICE_COMANDA & ""
            strSQL = strSQL & " and p.prog = @prog)"

            strSQL = strSQL & " where v.cod_piatto = " & cod_piatto & ""

            cmd = New SqlCeCommand(strSQL, ModVar.cnTalrenia)
            cmd.Parameters.AddWithValue("@prog", prog)
            rsd = cmd.ExecuteReader

            fc = rsd.FieldCount

            While rsd.Read

                'aggiungo l'articolo
                Dim objList As ListViewItem = New ListViewItem

                'carico tutte le colonne che nn sono virtuali
                For ContaColonne As Integer = 0 To fc - 1 Step 1

                    Select Case ContaColonne

                        Case 0

                            If Not rsd.IsDBNull(ContaColonne) Then
                                objList.Text = rsd.GetValue(ContaColonne).ToString
                            Else
                                objList.Text = ""
                            End If

                        Case 2

                            If Not rsd.IsDBNull(ContaColonne) Then
                                ' Price shown with two decimals, for example 1.5 becomes "1.50",
                                ' using the current culture's decimal separator.
                                objList.SubItems.Add(Format(rsd.GetValue(ContaColonne), "0.00"))
                            Else
                                objList.SubItems.Add("")
                            End If

                        Case Else

                            If Not rsd.IsDBNull(ContaColonne) Then
                                objList.SubItems.Add(rsd.GetValue(ContaColonne).ToString)
                            Else
                                objList.SubItems.Add("")
                            End If

                    End Select

                Next

                ListaVariantiDisp.Items.Add(objList)

            End While


            cmd.Dispose()
            rsd.Dispose()

        Catch myex As System.Data.SqlServerCe.SqlCeException

            Call TalreniaData.ShowErrors(myex)
            CreateMyListVarianti = False

        Catch ex As Exception

            MessageBox.Show(ex.Message, "RistoPalm")
            CreateMyListVarianti = False

        Finally

        End Try

    End Function


    ''' <summary>
    ''' Lists the order rows of table cod_tavolo whose dish belongs to menu cod_menu, sorted by dish
    ''' description, and writes their total to lblTotaleConto. The inner join with piatti leaves out
    ''' rows whose cod_piatto matches no dish. Every column adds one cell, so SubItems(i) is select
    ''' column i, for example 9 for c.prezzo, 10 for quantita and 12 for p.prezzo.
    ''' </summary>
    Private Function CreateMyListaPietanze(ByVal cod_tavolo As String, ByVal cod_menu As String) As Boolean


        Dim cmd As SqlCeCommand = Nothing
        Dim rsd As SqlCeDataReader = Nothing
        Dim strSQL As String
        Dim fc As Integer
        Dim totaleConto As Decimal = 0

        'resetto la lista dei piatti
        listaPietanze.Items.Clear()

        Me.listaPietanze.View = View.Details
        Me.listaPietanze.FullRowSelect = True

        Try

            'cerco la comanda della selezionata
            strSQL = "Select c.prog, c.cod_tavolo, c.cod_palmare, c.codice , c.cod_cameriere, c.cod_portata, "
            strSQL = strSQL & " c.cod_piatto, c.stato, p.descrizione, c.prezzo, c.quantita, c.variante, p.prezzo "
            strSQL = strSQL & " from comande c, piatti p "
            strSQL = strSQL & " where c.cod_piatto = p.codice"
            strSQL = strSQL & " and c.cod_tavolo = @cod_tavolo"
            strSQL = strSQL & " and p.cod_menu = @cod_menu"
            strSQL = strSQL & " order by p.descrizione"

            cmd = New SqlCeCommand(strSQL, ModVar.cnTalrenia)
            cmd.Parameters.AddWithValue("@cod_tavolo", cod_tavolo)
            cmd.Parameters.AddWithValue("@cod_menu", cod_menu)
            rsd = cmd.ExecuteReader

            fc = rsd.FieldCount

            While rsd.Read

                'aggiungo l'articolo
                Dim objList As ListViewItem = New ListViewItem

                'carico tutte le colonne che nn sono virtuali
                For ContaColonne As Integer = 0 To fc - 1 Step 1

                    Select Case ContaColonne

                        Case 0

                            If Not rsd.IsDBNull(ContaColonne) Then
                                objList.Text = rsd.GetValue(ContaColonne).ToString
                            Else
                                objList.Text = ""
                            End If

                        ' Column 9 is c.prezzo, the line price. It is shown with two decimals and
                        ' added to the running total.
                        Case 9

                            If Not rsd.IsDBNull(ContaColonne) Then
                                objList.SubItems.Add(Format(rsd.GetValue(ContaColonne), "0.00"))
                                ' The total adds each row's c.prezzo as stored, not multiplied by
                                ' quantita. Example: rows of 12.50 and 3.00 give 15.50. CDec
                                ' parses the text using the current culture.
                                totaleConto = totaleConto + CDec(rsd.GetValue(ContaColonne).ToString)
                            Else
                                objList.SubItems.Add("")
                            End If

                        Case 10

                            If Not rsd.IsDBNull(ContaColonne) Then
                                Dim appoggio As String

                                ' Column 10 is quantita. A value whose text is exactly "0,5" is
                                ' shown as "1/2", and any other value, such as "2", is shown as it
                                ' is.
                                If rsd.GetValue(ContaColonne).ToString = "0,5" Then
                                    appoggio = "1/2"
                                Else
                                    appoggio = rsd.GetValue(ContaColonne).ToString
                                End If

                                objList.SubItems.Add(appoggio)

                            Else
                                objList.SubItems.Add("")
                            End If

                        Case Else

                            If Not rsd.IsDBNull(ContaColonne) Then
                                objList.SubItems.Add(rsd.GetValue(ContaColonne).ToString)
                            Else
                                objList.SubItems.Add("")
                            End If

                    End Select

                Next

                listaPietanze.Items.Add(objList)

            End While

            ' With no rows the label gets the literal "0,00" instead of the formatted total.
            If listaPietanze.Items.Count = 0 Then

                CreateMyListaPietanze = False
                lblTotaleConto.Text = "0,00"

            Else

                CreateMyListaPietanze = True
                lblTotaleConto.Text = Format(totaleConto, "0.00")

            End If

            cmd.Dispose()
            rsd.Dispose()

        Catch myex As System.Data.SqlServerCe.SqlCeException

            Call TalreniaData.ShowErrors(myex)
            CreateMyListaPietanze = False

        Catch ex As Exception

            MessageBox.Show(ex.Message, "RistoPalm")
            CreateMyListaPietanze = False

        Finally

        End Try

    End Function


    ''' <summary>
    ''' Re-enables the six controls that AbilitaVariante disables: the tab bar, the three panels,
    ''' btnCucina and txtNumCoperti. Each call to one should be paired with a call to the other, or
    ''' the form stays locked or unlocked.
    ''' </summary>
    Private Sub DisabilitaVariante()

        Me.TabCuinaBar.Enabled = True
        Me.pnlPulsantiBottoni.Enabled = True
        Me.pnlPiatti.Enabled = True
        Me.pnlMain.Enabled = True
        Me.txtNumCoperti.Enabled = True

        Me.btnCucina.Enabled = True
    End Sub

    ''' <summary>
    ''' Disables the same six controls that DisabilitaVariante enables, leaving only controls
    ''' outside them usable.
    ''' </summary>
    Private Sub AbilitaVariante()

        Me.TabCuinaBar.Enabled = False
        Me.pnlPulsantiBottoni.Enabled = False
        Me.pnlPiatti.Enabled = False
        Me.pnlMain.Enabled = False
        Me.btnCucina.Enabled = False
        Me.txtNumCoperti.Enabled = False
    End Sub

    ''' <summary>
    ''' Same columns, cell layout and total logic as the overload with cod_menu, but it takes every
    ''' order row of the table. It joins portate only to sort by course ordine and then dish
    ''' description. Rows whose dish's course has no portate row are left out.
    ''' </summary>
    Private Function CreateMyListaPietanze(ByVal cod_tavolo As String) As Boolean

        Dim cmd As SqlCeCommand = Nothing
        Dim rsd As SqlCeDataReader = Nothing
        Dim strSQL As String
        Dim fc As Integer
        Dim totaleConto As Decimal = 0

        'resetto la lista dei piatti
        listaPietanze.Items.Clear()

        Me.listaPietanze.View = View.Details
        Me.listaPietanze.FullRowSelect = True

        Try

            'cerco la comanda della selezionata
            strSQL = "Select c.prog, c.cod_tavolo, c.cod_palmare, c.codice , c.cod_cameriere, c.cod_portata, "
            strSQL = strSQL & " c.cod_piatto, c.stato, p.descrizione, c.prezzo, c.quantita, c.variante, p.prezzo"
            strSQL = strSQL & " from comande c, piatti p, portate po "
            strSQL = strSQL & " where c.cod_piatto = p.codice"
            strSQL = strSQL & " and p.cod_portata = po.codice"
            strSQL = strSQL & " and c.cod_tavolo = @cod_tavolo"
            strSQL = strSQL & " order by po.ordine, p.descrizione"

            cmd = New SqlCeCommand(strSQL, ModVar.cnTalrenia)
            cmd.Parameters.AddWithValue("@cod_tavolo", cod_tavolo)
            rsd = cmd.ExecuteReader

            fc = rsd.FieldCount

            While rsd.Read

                'aggiungo l'articolo
                Dim objList As ListViewItem = New ListViewItem

                'carico tutte le colonne che nn sono virtuali
                For ContaColonne As Integer = 0 To fc - 1 Step 1

                    Select Case ContaColonne

                        Case 0

                            If Not rsd.IsDBNull(ContaColonne) Then
                                objList.Text = rsd.GetValue(ContaColonne).ToString
                            Else
                                objList.Text = ""
                            End If

                        Case 9

                            If Not rsd.IsDBNull(ContaColonne) Then
                                objList.SubItems.Add(Format(rsd.GetValue(ContaColonne), "0.00"))
                                totaleConto = totaleConto + CDec(rsd.GetValue(ContaColonne).ToString)
                            Else
                                objList.SubItems.Add("")
                            End If

                        Case 10

                            If Not rsd.IsDBNull(ContaColonne) Then
                                Dim appoggio As String

                                If rsd.GetValue(ContaColonne).ToString = "0,5" Then
                                    appoggio = "1/2"
                                Else
                                    appoggio = rsd.GetValue(ContaColonne).ToString
                                End If

                                objList.SubItems.Add(appoggio)

                            Else
                                objList.SubItems.Add("")
                            End If

                        Case Else

                            If Not rsd.IsDBNull(ContaColonne) Then
                                objList.SubItems.Add(rsd.GetValue(ContaColonne).ToString)
                            Else
                                objList.SubItems.Add("")
                            End If

                    End Select

                Next

                listaPietanze.Items.Add(objList)

            End While

            If listaPietanze.Items.Count = 0 Then

                CreateMyListaPietanze = False
                lblTotaleConto.Text = "0,00"

            Else

                CreateMyListaPietanze = True
                lblTotaleConto.Text = Format(totaleConto, "0.00")

            End If

            cmd.Dispose()
            rsd.Dispose()

        Catch myex As System.Data.SqlServerCe.SqlCeException

            Call TalreniaData.ShowErrors(myex)
            CreateMyListaPietanze = False

        Catch ex As Exception

            MessageBox.Show(ex.Message, "RistoPalm")
            CreateMyListaPietanze = False

        Finally

        End Try

    End Function

    ''' <summary>
    ''' Returns MAX(ordine) + 1 over all variants, or 1 when the table is empty, since MAX over no
    ''' rows is NULL. For example, a highest ordine of 7 gives 8. -1 marks a failure, so callers
    ''' must check it before using the value.
    ''' </summary>
    Public Function GetNewOrdineVariante() As Integer

        Dim cmd As SqlCeCommand = Nothing
        Dim rsd As SqlCeDataReader = Nothing
        Dim singlestring As String

        Try

            ' The wait cursor is reset both after the query and in the Finally, so it is restored
            ' even when the query throws.
            Cursor.Current = Cursors.WaitCursor

            singlestring = "SELECT max(ordine) from varianti"

            cmd = New SqlCeCommand(singlestring, ModVar.cnTalrenia)
            rsd = cmd.ExecuteReader()

            rsd.Read()

            If rsd.IsDBNull(0) Then
                GetNewOrdineVariante = 1
            Else


                GetNewOrdineVariante = CInt(rsd.GetValue(0)) + 1

            End If

            Cursor.Current = Cursors.Default

            cmd.Dispose()
            rsd.Dispose()

        Catch myex As System.Data.SqlServerCe.SqlCeException

            Call TalreniaData.ShowErrors(myex)
            GetNewOrdineVariante = -1

        Catch ex As Exception

            Console.WriteLine(ex.Message)
            GetNewOrdineVariante = -1

        Finally

            Cursor.Current = Cursors.Default

        End Try

    End Function

    ''' <summary>
    ''' Returns the next variant code but never less than ModVar.PROG_VARIANTI. An empty table, or a
    ''' maximum below that floor, gives PROG_VARIANTI itself; a maximum at or above it gives maximum
    ''' + 1. For example, if the floor were 100, a maximum of 40 gives 100 and a maximum of 100
    ''' gives 101.
    ''' </summary>
    Public Function GetNewCodiceVariante() As Integer

        Dim cmd As SqlCeCommand = Nothing
        Dim rsd As SqlCeDataReader = Nothing
        Dim singlestring As String

        Try

            Cursor.Current = Cursors.WaitCursor

            singlestring = "SELECT max(codice) from varianti"

            cmd = New SqlCeCommand(singlestring, ModVar.cnTalrenia)
            rsd = cmd.ExecuteReader()

            rsd.Read()

            If rsd.IsDBNull(0) Then
                GetNewCodiceVariante = ModVar.PROG_VARIANTI
            Else

                If CInt(rsd.GetValue(0)) >= ModVar.PROG_VARIANTI Then
                    GetNewCodiceVariante = CInt(rsd.GetValue(0)) + 1
                Else
                    GetNewCodiceVariante = ModVar.PROG_VARIANTI
                End If
            End If

            Cursor.Current = Cursors.Default

            cmd.Dispose()
            rsd.Dispose()

        Catch myex As System.Data.SqlServerCe.SqlCeException

            Call TalreniaData.ShowErrors(myex)
            GetNewCodiceVariante = -1

        Catch ex As Exception

            Console.WriteLine(ex.Message)
            GetNewCodiceVariante = -1

        Finally

            Cursor.Current = Cursors.Default

        End Try

    End Function

    ''' <summary>
    ''' Returns MAX(codice) + 1 from the codici table, or 1 when it is empty, for example 41 gives
    ''' 42. The query reads the whole table, so the result is the same for any cod_tavolo and
    ''' cod_cameriere. -1 marks a failure.
    ''' </summary>
    Public Function GetNewCodiceComanda(ByVal cod_tavolo As String, ByVal cod_cameriere As String) As Integer

        Dim cmd As SqlCeCommand = Nothing
        Dim rsd As SqlCeDataReader = Nothing
        Dim singlestring As String

        Try

            Cursor.Current = Cursors.WaitCursor

            singlestring = "SELECT max(codice) from codici"

            cmd = New SqlCeCommand(singlestring, ModVar.cnTalrenia)
            rsd = cmd.ExecuteReader()

            rsd.Read()

            If rsd.IsDBNull(0) Then
                GetNewCodiceComanda = 1
            Else

                GetNewCodiceComanda = CInt(rsd.GetValue(0)) + 1

            End If

            Cursor.Current = Cursors.Default

            cmd.Dispose()
            rsd.Dispose()

        Catch myex As System.Data.SqlServerCe.SqlCeException

            Call TalreniaData.ShowErrors(myex)
            GetNewCodiceComanda = -1

        Catch ex As Exception

            Console.WriteLine(ex.Message)
            GetNewCodiceComanda = -1

        Finally

            Cursor.Current = Cursors.Default

        End Try

    End Function

    ''' <summary>
    ''' Returns the next line number within one order. SQL computes MAX(prog) + 1 over the rows
    ''' matching both the table and the order code, and yields NULL when there are none, which
    ''' becomes 1. For example, existing progs of 1, 2 and 5 give 6.
    ''' </summary>
    Public Function GetNewProg(ByVal cod_tavolo As String, ByVal cod_comanda As String) As Integer

        Dim cmd As SqlCeCommand = Nothing
        Dim rsd As SqlCeDataReader = Nothing
        Dim singlestring As String

        Try

            Cursor.Current = Cursors.WaitCursor

            singlestring = "SELECT max(prog) + 1 from comande"
            singlestring = singlestring & " where cod_tavolo = @cod_tavolo"
            singlestring = singlestring & " and codice = @cod_comanda"

            cmd = New SqlCeCommand(singlestring, ModVar.cnTalrenia)
            cmd.Parameters.AddWithValue("@cod_tavolo", cod_tavolo)
            cmd.Parameters.AddWithValue("@cod_comanda", cod_comanda)
            rsd = cmd.ExecuteReader()

            rsd.Read()

            If rsd.IsDBNull(0) Then
                ' The result passes through the ByVal cod_comanda string and is converted back by
                ' CInt below. Only the local copy changes, so the caller's value is untouched.
                cod_comanda = 1
            Else

                cod_comanda = CInt(rsd.GetValue(0))

            End If

            GetNewProg = CInt(cod_comanda)

            cmd.Dispose()
            rsd.Dispose()

            Cursor.Current = Cursors.Default

        Catch myex As System.Data.SqlServerCe.SqlCeException

            Call TalreniaData.ShowErrors(myex)
            GetNewProg = -1

        Catch ex As Exception

            Console.WriteLine(ex.Message)
            GetNewProg = -1

        Finally

            Cursor.Current = Cursors.Default

        End Try

    End Function

End Class
