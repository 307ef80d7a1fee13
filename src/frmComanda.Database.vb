Imports System.Data.SqlServerCe
Partial Public Class frmComanda
    Inherits System.Windows.Forms.Form


#Region "Database Modification Functions"

    ' ----------------------------------------------------------------------
    ' Imposta un nuovo codice Comanda
    ' ----------------------------------------------------------------------
    Private Function SetMaxCodComanda(ByVal cod_comanda As Integer) As Boolean
        ' The update has no WHERE clause, so every row in codici receives the new code.
        Dim cmdTalrenia As SqlCeCommand = Nothing

        Try
            ' Preparazione della stringa da eseguire
            Dim sqlString As String = "update codici set codice= " & cod_comanda
            ' Creazione dell'oggetto Command
            cmdTalrenia = New SqlCeCommand(sqlString, cnTalrenia)
            ' Assegnazione della stringa di esecuzione al Command
            cmdTalrenia.CommandText = sqlString
            ' Esecuzione del comando
            cmdTalrenia.ExecuteNonQuery()
            ' Rilascio delle risorse associate all'oggetto Command 
            cmdTalrenia.Dispose()
            Return True
        Catch err As SqlCeException
            ' Gestione degli errori specifici per SQL 
            ShowErrors(err)
            Return False
        Catch err As Exception
            ' Gestione degli errori generici
            MessageBox.Show(err.Message, "TalreniaData")
            Return False
        Finally
            ' Clausola finally eseguita in ogni caso
        End Try
    End Function

    ' ----------------------------------------------------------------------
    ' Inserisce nella nuova comanda gli item corrispondenti ai piatti scelti
    ' ----------------------------------------------------------------------
    Private Function InsertPiatto(ByVal cod_comanda As Integer, ByVal cod_tavolo As String, ByVal cod_portata As Integer, _
    ByVal cod_piatto As Integer, ByVal quantita As String, ByVal desc_piatto As String) As Boolean
        Dim cmdTalrenia As SqlCeCommand = Nothing
        Try
            Dim sqlString As String
            Dim prezzo As Decimal
            Dim prog As Integer
            ' Preparazione della stringa da eseguire
            sqlString = "select prezzo from piatti where cod_portata =" & cod_portata & _
                 " and codice = " & cod_piatto
            ' Creazione dell'oggetto Command
            cmdTalrenia = New SqlCeCommand(sqlString, cnTalrenia)
            ' Associazione del data reader al comando
            drTalrenia = cmdTalrenia.ExecuteReader
            ' Avanzamento al primo record
            drTalrenia.Read()


            ' Verifica della presenza di un prezzo attualizzato
            If drTalrenia.IsDBNull(0) Then
                ' A dish with no price in piatti is recorded and listed at 0, so it does not
                ' change the on-screen total.
                prezzo = 0
            Else
                ' Estrazione del prezzo dal reader
                prezzo = drTalrenia.GetValue(0)
            End If
            ' A half portion arrives as "1/2". It is rewritten as "0,5" so that CDec can parse it
            ' with a comma decimal separator. The price written to the insert has its comma
            ' replaced by a dot, so that SQL sees a numeric literal. For example, 7,5 * 0,5 gives
            ' 3,75, which is sent as 3.75.
            If quantita = "1/2" Then
                quantita = "0,5"
            End If
            ' prog is taken before the insert and used both in the comande row and as the list
            ' item's text. DeleteVariante and DeletePiatto find the database row again through
            ' prog. The new row always starts with an empty variante, stato 0 and attesa 0.
            prog = GetNewProg(cod_tavolo, CODICE_COMANDA.ToString())
            ' Preparazione della stringa da eseguire
            sqlString = "INSERT into comande ( codice, " & _
                "cod_palmare, cod_cameriere, cod_tavolo, cod_portata, cod_piatto, variante, prezzo, data, ora, stato, quantita, prog, attesa" & _
                " ) values (" & cod_comanda & ", '" & _
                CODICE_PALMARE & "', " & _
                CAMERIERE & ", " & _
                cod_tavolo & ", " & _
                cod_portata & ", " & _
                cod_piatto & ", " & _
                "''," & _
                (prezzo * CDec(quantita)).ToString().Replace(",", ".") & ",'" & _
                CDate(Now.Date) & "','" & _
                Now.Hour & ":" & _
                Now.Minute & ":" & _
                Now.Second & "',0,'" & _
                quantita & "'," & _
                prog & "," & _
                0 & _
                ")"
            ' Creazione dell'oggetto Command
            cmdTalrenia = New SqlCeCommand(sqlString, cnTalrenia)
            ' Assegnazione della stringa di esecuzione al Command
            cmdTalrenia.CommandText = sqlString
            ' Esecuzione del comando
            cmdTalrenia.ExecuteNonQuery()
            ' Rilascio delle risorse associate al DataReader
            drTalrenia.Dispose()
            ' Rilascio delle risorse associate all'oggetto Command 
            cmdTalrenia.Dispose()

            ' Subitems are read back by position. InsertAttese looks for the separator line and
            ' "ATTENDERE" markers at index 8, which holds the description here, and reads the
            ' quantity at index 10.
            Dim olvItem As New ListViewItem
            olvItem.Text = prog
            olvItem.SubItems.Add(CODICE_TAVOLO)
            olvItem.SubItems.Add(CODICE_PALMARE)
            olvItem.SubItems.Add(CODICE_COMANDA.ToString())
            olvItem.SubItems.Add(CAMERIERE)
            olvItem.SubItems.Add(cod_portata.ToString())
            olvItem.SubItems.Add(cod_piatto.ToString())
            olvItem.SubItems.Add((0))
            olvItem.SubItems.Add(desc_piatto)
            olvItem.SubItems.Add(Format(prezzo * CDec(quantita), "0.00"))
            olvItem.SubItems.Add(quantita)
            olvItem.SubItems.Add("")
            olvItem.SubItems.Add(Format(prezzo, "0.00"))
            listaPietanze.Items.Add(olvItem)
            ' Evidenzia ultimo piatto inserito
            listaPietanze.Items(listaPietanze.Items.Count - 1).Focused = True
            ' The line and the total take the stored price, prezzo times quantita, as the list
            ' rebuilt from comande shows it. The label text is read back with CDbl, so it must
            ' stay numeric in the current culture. If it is not, the generic handler runs after the
            ' row has already been inserted.
            lblTotaleConto.Text = Format(CDbl(lblTotaleConto.Text) + CDbl(prezzo * CDec(quantita)), "0.00")
            ' When TIPO_SELEZIONE is 0, each chosen dish returns the waiter to the order panel.
            ' Otherwise the dish panel stays in front for further picks.
            If TIPO_SELEZIONE = 0 Then
                btnInvia.Text = "Invia"
                AbilitaInvia()
                pnlPiatti.SendToBack()
                pnlComanda.BringToFront()
            End If
            Return True

        Catch err As SqlCeException
            ' Gestione degli errori specifici per SQL 
            ShowErrors(err)
            Return False
        Catch err As Exception
            ' Gestione degli errori generici
            MessageBox.Show(err.Message, "TalreniaData")
            Return False
        Finally
            ' Clausola finally eseguita in ogni caso
        End Try
    End Function

    ' ----------------------------------------------------------------------
    ' Inserisce la nuova comanda nel database
    ' ----------------------------------------------------------------------
    Private Function UpdateComanda(ByVal cod_tavolo As String, ByVal cod_portata As Integer, _
    ByVal cod_piatto As Integer, ByVal quantita As String) As Boolean
        Dim cmdTalrenia As SqlCeCommand = Nothing
        Try
            Dim sqlString As String
            Dim prezzo, prezzoPiatto As Decimal
            Dim stringQuantita As String
            Dim prezzoRiga As Double
            ' Preparazione della stringa da eseguire
            sqlString = "select c.prezzo, c.quantita, p.prezzo  from comande c, piatti p where c.codice = " & CODICE_COMANDA & _
                " and c.cod_portata = " & cod_portata & " and c.cod_piatto = " & cod_piatto & " and c.cod_portata = p.cod_portata " & _
                " and c.cod_piatto = p.codice"

            ' Creazione dell'oggetto Command
            cmdTalrenia = New SqlCeCommand(sqlString, cnTalrenia)
            ' Associazione del data reader al comando
            drTalrenia = cmdTalrenia.ExecuteReader
            ' Avanzamento al primo record
            drTalrenia.Read()

            prezzo = drTalrenia.GetValue(0)
            prezzoPiatto = drTalrenia.GetValue(2)
            stringQuantita = (CDec(drTalrenia.GetValue(1).ToString()) + CDec(quantita)).ToString()
            ' The line keeps its price, variants included, and gains the added quantity's price.
            prezzoRiga = prezzo + ((prezzoPiatto) * CDec(quantita))

            ' Preparazione della stringa da eseguire
            sqlString = " update comande set " + _
             " cod_palmare ='" & CODICE_PALMARE & "', " + _
             " cod_cameriere ='" & CAMERIERE & "', " + _
             " quantita ='" & stringQuantita & "', " + _
             " prezzo = " & prezzoRiga.ToString.Replace(",", ".") & ", " + _
             " data = '" & Now.Date & "'," + _
             " ora = '" & Now.Hour & ":" & Now.Minute & ":" & Now.Second & _
             "' where cod_tavolo = '" & _
             CODICE_TAVOLO & "' " + _
             " and codice = " & CODICE_COMANDA & " " + _
             " and cod_portata = " & cod_portata & " " + _
             " and cod_piatto = " & cod_piatto

            ' Creazione dell'oggetto Command
            cmdTalrenia = New SqlCeCommand(sqlString, cnTalrenia)
            ' Assegnazione della stringa di esecuzione al Command
            cmdTalrenia.CommandText = sqlString
            ' Esecuzione del comando
            cmdTalrenia.ExecuteNonQuery()
            ' Rilascio delle risorse associate al DataReader
            drTalrenia.Dispose()
            ' Rilascio delle risorse associate all'oggetto Command 
            cmdTalrenia.Dispose()

            Return True

        Catch err As SqlCeException
            ' Gestione degli errori specifici per SQL 
            ShowErrors(err)
            Return False
        Catch err As Exception
            ' Gestione degli errori generici
            MessageBox.Show(err.Message, "TalreniaData")
            Return False
        Finally
            ' Clausola finally eseguita in ogni caso
        End Try
    End Function

    ''' <summary>
    ''' Adds one new variant code to every dish of the given course. Each dish gets its own varianti
    ''' row and ordine value. Returns the code, or a negative value if no code could be allocated.
    ''' </summary>
    Private Function AddNewVariante(ByVal cod_portata As Integer, ByVal descrizione As String) As Integer
        Dim cmdTalrenia As SqlCeCommand = Nothing
        Dim codice_variante As Integer

        Try
            Dim sqlString As String
            Dim varPrecedente As Integer

            ' prende il nuovo codice variante
            codice_variante = GetNewCodiceVariante()
            If codice_variante < 0 Then
                MessageBox.Show("Impossibile inserire una variante", "TalreniaData")
                Return codice_variante
            End If
            ' seleziona piatti di cod_portata per l'inserimento della nuova variante
            sqlString = "Select codice from piatti where cod_portata = " & cod_portata

            ' Creazione dell'oggetto Command
            cmdTalrenia = New SqlCeCommand(sqlString, cnTalrenia)
            ' Associazione del data reader al comando
            drTalrenia = cmdTalrenia.ExecuteReader
            ' Avanzamento al primo record col ciclo
            While drTalrenia.Read
                varPrecedente = GetNewOrdineVariante() ' prende l'ultima variante inserita nel campo ordine per ciascun piatto
                If varPrecedente < 0 Then
                    MessageBox.Show("Impossibile inserire una variante", "TalreniaData")
                    Return codice_variante
                End If
                ' Preparazione della stringa da eseguire -  inderisce la nuova variante per ogni piatto
                sqlString = "INSERT into varianti (codice, descrizione, cod_piatto, prezzo, ordine) values (" & codice_variante & ", " & _
                "@descrizione, " & _
                CInt(drTalrenia.GetValue(0)) & ",0,'" & _
                varPrecedente & "')"

                ' Creazione dell'oggetto Command
                cmdTalrenia = New SqlCeCommand(sqlString, cnTalrenia)
                ' The description is free text, so it goes in as a parameter; quotes in it need no
                ' escaping. Nothing is sent as an empty string.
                cmdTalrenia.Parameters.Add(New SqlCeParameter("@descrizione", If(descrizione, String.Empty)))
                ' Assegnazione della stringa di esecuzione al Command
                cmdTalrenia.CommandText = sqlString
                ' Esecuzione del comando
                cmdTalrenia.ExecuteNonQuery()
                cmdTalrenia.Dispose()
            End While
            ' Rilascio delle risorse associate al DataReader
            drTalrenia.Dispose()
            ' Rilascio delle risorse associate all'oggetto Command 
            cmdTalrenia.Dispose()

            Return codice_variante

        Catch err As SqlCeException
            ' Gestione degli errori specifici per SQL 
            ShowErrors(err)
            Return codice_variante
        Catch err As Exception
            ' Gestione degli errori generici
            MessageBox.Show(err.Message, "TalreniaData")
            Return codice_variante
        Finally
            ' Clausola finally eseguita in ogni caso
            ' The reader is closed on every path, early returns included.
            If drTalrenia IsNot Nothing Then drTalrenia.Dispose()
        End Try
    End Function

    ' ----------------------------------------------------------------------
    ' Inserisce una variante alla nuova comanda nel database
    ' ----------------------------------------------------------------------
    Private Function InsertVariante(ByVal cod_comanda As Integer, ByVal cod_piatto As Integer, ByVal cod_variante As Integer, _
    ByVal prog As String, ByVal stato As String) As Boolean
        Dim cmdTalrenia As SqlCeCommand = Nothing
        Try
            Dim sqlString As String
            ' Preparazione della stringa da eseguire
            sqlString = "INSERT into piatti_varianti (cod_piatto, cod_variante, cod_comanda, prog, stato" & _
                ") values (" & cod_piatto & ", " & _
                cod_variante & ", " & _
                cod_comanda & "," & _
                prog & "," & _
                "@stato" & _
                ")"

            ' Creazione dell'oggetto Command
            cmdTalrenia = New SqlCeCommand(sqlString, cnTalrenia)
            ' stato is passed as a parameter, and Nothing is sent as an empty string. The other
            ' values are concatenated unquoted, so prog must be numeric text.
            cmdTalrenia.Parameters.Add(New SqlCeParameter("@stato", If(stato, String.Empty)))
            ' Assegnazione della stringa di esecuzione al Command
            cmdTalrenia.CommandText = sqlString
            ' Esecuzione del comando
            cmdTalrenia.ExecuteNonQuery()
            ' Rilascio delle risorse associate al DataReader
            drTalrenia.Dispose()
            ' Rilascio delle risorse associate all'oggetto Command 
            cmdTalrenia.Dispose()

            Return True

        Catch err As SqlCeException
            ' Gestione degli errori specifici per SQL 
            ShowErrors(err)
            Return False
        Catch err As Exception
            ' Gestione degli errori generici
            MessageBox.Show(err.Message, "TalreniaData")
            Return False
        Finally
            ' Clausola finally eseguita in ogni caso
        End Try
    End Function

    ' ----------------------------------------------------------------------
    ' Elimina una variante alla nuova comanda nel database
    ' ----------------------------------------------------------------------
    Private Function DeleteVariante(ByVal cod_comanda As Integer, ByVal cod_piatto As Integer, _
    ByVal prog As String) As Boolean
        Dim cmdTalrenia As SqlCeCommand = Nothing
        Try
            Dim sqlString As String
            ' Preparazione della stringa da eseguire
            sqlString = "delete from piatti_varianti "
            sqlString += "where cod_comanda = " & cod_comanda
            sqlString += "and cod_piatto = " & cod_piatto
            sqlString += "and prog = " & prog

            ' Creazione dell'oggetto Command
            cmdTalrenia = New SqlCeCommand(sqlString, cnTalrenia)
            ' Assegnazione della stringa di esecuzione al Command
            cmdTalrenia.CommandText = sqlString
            ' Esecuzione del comando
            cmdTalrenia.ExecuteNonQuery()
            ' Rilascio delle risorse associate al DataReader
            drTalrenia.Dispose()
            ' Rilascio delle risorse associate all'oggetto Command 
            cmdTalrenia.Dispose()

            ' Preparazione della stringa da eseguire
            sqlString = " update comande set variante = '' "
            sqlString += " where codice =  " & cod_comanda
            sqlString += " and cod_piatto =  " & cod_piatto
            sqlString += " and prog =  " & prog

            ' Creazione dell'oggetto Command
            cmdTalrenia = New SqlCeCommand(sqlString, cnTalrenia)
            ' Assegnazione della stringa di esecuzione al Command
            cmdTalrenia.CommandText = sqlString
            ' Esecuzione del comando
            cmdTalrenia.ExecuteNonQuery()
            ' Rilascio delle risorse associate al DataReader
            drTalrenia.Dispose()
            ' Rilascio delle risorse associate all'oggetto Command 
            cmdTalrenia.Dispose()

            Return True

        Catch err As SqlCeException
            ' Gestione degli errori specifici per SQL 
            ShowErrors(err)
            Return False
        Catch err As Exception
            ' Gestione degli errori generici
            MessageBox.Show(err.Message, "TalreniaData")
            Return False
        Finally
            ' Clausola finally eseguita in ogni caso
        End Try
    End Function

    ' ----------------------------------------------------------------------
    ' Elimina un piatto alla nuova comanda nel database
    ' ----------------------------------------------------------------------
    Private Function DeletePiatto(ByVal cod_comanda As Integer, ByVal cod_piatto As Integer, _
    ByVal prog As String) As Boolean
        Dim cmdTalrenia As SqlCeCommand = Nothing
        Try
            Dim sqlString As String
            ' Variants are removed before the dish so that no piatti_varianti rows are left for
            ' it. The result is ignored, so the dish delete runs even if this step failed.
            DeleteVariante(cod_comanda, cod_piatto, prog)
            ' Preparazione della stringa da eseguire
            sqlString = "delete from comande "
            sqlString += "where codice = " & cod_comanda
            sqlString += "and cod_piatto = " & cod_piatto
            sqlString += "and prog = " & prog

            ' Creazione dell'oggetto Command
            cmdTalrenia = New SqlCeCommand(sqlString, cnTalrenia)
            ' Assegnazione della stringa di esecuzione al Command
            cmdTalrenia.CommandText = sqlString
            ' Esecuzione del comando
            cmdTalrenia.ExecuteNonQuery()
            ' Rilascio delle risorse associate al DataReader
            drTalrenia.Dispose()
            ' Rilascio delle risorse associate all'oggetto Command 
            cmdTalrenia.Dispose()

            Return True

        Catch err As SqlCeException
            ' Gestione degli errori specifici per SQL 
            ShowErrors(err)
            Return False
        Catch err As Exception
            ' Gestione degli errori generici
            MessageBox.Show(err.Message, "TalreniaData")
            Return False
        Finally
            ' Clausola finally eseguita in ogni caso
        End Try
    End Function


    Private Function InsertAttese() As Boolean
        Try
            Dim i, cod_piatto As Integer
            Dim olvItemS, olvItemP, olvItemA As ListViewItem
            Dim prog As Integer
            Dim quantita As String
            ' The loop runs from 0 to Count - 2 so that every row has a next neighbour; the first
            ' row stands as its own previous one. The last row is handled after the loop.
            For i = 0 To listaPietanze.Items.Count - 2
                olvItemA = listaPietanze.Items(i)
                olvItemP = listaPietanze.Items(Math.Max(i - 1, 0))
                olvItemS = listaPietanze.Items(i + 1)

                prog = olvItemA.SubItems(0).Text
                cod_piatto = olvItemA.SubItems(6).Text
                ' The row's list position i is stored as the dish's order.
                UpdateOrdinePiatto(CODICE_COMANDA, cod_piatto, prog, i)

                Select Case olvItemA.SubItems(8).Text
                    Case ATTESA
                        ' se il piatto venisse eliminato prima di poter inserire l'attesa
                        If olvItemS.SubItems(8).Text = RAGRUPPA Then
                            ' If the dish after a wait marker was removed, leaving a separator,
                            ' the marker applies to the row after that. At the end of the list i +
                            ' 2 is out of range, and the generic handler cancels the send.
                            olvItemS = listaPietanze.Items(i + 2)
                        End If
                        prog = olvItemS.SubItems(0).Text
                        cod_piatto = olvItemS.SubItems(6).Text
                        If olvItemS.SubItems(10).Text = "1/2" Then
                            quantita = "1/2"
                        Else
                            quantita = olvItemS.SubItems(10).Text
                        End If
                        ' A wait marker writes the following dish with 1.
                        UpdatePiatto(CODICE_COMANDA, cod_piatto, prog, quantita, 0, 1, i)

                    Case RAGRUPPA
                        ' A separator next to a wait marker is skipped. The marker already updated
                        ' the following dish, so each dish is written with only one of the two
                        ' values.
                        If olvItemP.SubItems(8).Text = ATTESA Or olvItemS.SubItems(8).Text = ATTESA Then Continue For
                        prog = olvItemS.SubItems(0).Text
                        cod_piatto = olvItemS.SubItems(6).Text
                        If olvItemS.SubItems(10).Text = "1/2" Then
                            quantita = "1/2"
                        Else
                            quantita = olvItemS.SubItems(10).Text
                        End If
                        ' A separator writes the following dish with 2.
                        UpdatePiatto(CODICE_COMANDA, cod_piatto, prog, quantita, 0, 2, i)
                End Select
            Next
            ' With an empty list this index is -1. Items(-1) throws, and the generic handler
            ' cancels the send.
            i = listaPietanze.Items.Count - 1
            olvItemA = listaPietanze.Items(i)
            ' The last row gets an order only if it is a dish and not a separator or wait marker.
            If olvItemA.SubItems(8).Text <> RAGRUPPA And olvItemA.SubItems(8).Text <> ATTESA Then
                prog = olvItemA.SubItems(0).Text
                cod_piatto = olvItemA.SubItems(6).Text
                UpdateOrdinePiatto(CODICE_COMANDA, cod_piatto, prog, i)
            End If

            Return True

        Catch err As SqlCeException
            ' Gestione degli errori specifici per SQL 
            ShowErrors(err)
            Return False
        Catch err As Exception
            ' Gestione degli errori generici
            MessageBox.Show("Operazione Annullata. Comanda Errata!", "Invia Comanda")
            Return False
        Finally
            ' Clausola finally eseguita in ogni caso
        End Try
    End Function

#End Region


End Class
