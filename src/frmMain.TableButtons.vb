Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
#End Region

#Region "Tav016-Tav060"

    ''' <summary>
    ''' Every table handler follows this pattern: copy the button's Tag into CODICE_TAVOLO, then
    ''' call Action_Table. The table that opens is decided by the Tag, not by the button's name, so
    ''' a button whose Tag is changed in the designer opens a different table.
    ''' </summary>
    Private Sub Tav16_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav16.Click
        ' Tag must be set on every table button. Tag.ToString on a Tag of Nothing throws
        ' NullReferenceException before Action_Table runs.
        CODICE_TAVOLO = Tav16.Tag.ToString
        ' CODICE_TAVOLO is the module-wide variable that passes the table code between forms. It
        ' has to be assigned first, because Action_Table reads whatever value it holds at the
        ' moment of the call.
        Action_Table()
    End Sub
    ''' <summary>
    ''' Tav17 through Tav100 repeat the Tav16 pattern, and only the control named in the Handles
    ''' clause and in the body changes. The sender argument is never read, so the Tag comes from the
    ''' control named in the body, not from whichever button raised the event.
    ''' </summary>
    Private Sub Tav17_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav17.Click
        ' If this handler is copied for a new button and only the Handles clause is renamed, the
        ' new button still copies Tav17's Tag and opens Tav17's table. Both names have to change
        ' together.
        CODICE_TAVOLO = Tav17.Tag.ToString
        ' Action_Table takes no arguments, so the only way it learns which table was chosen is
        ' through CODICE_TAVOLO as assigned on the line before.
        Action_Table()
    End Sub
    Private Sub Tav18_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav18.Click
        ' Tag is typed Object, so ToString gives its text form. An Integer Tag of 18 yields "18",
        ' while a String Tag of "018" stays "018", so how the Tag was typed in the designer
        ' decides the exact code passed on.
        CODICE_TAVOLO = Tav18.Tag.ToString
        Action_Table()
    End Sub
    Private Sub Tav19_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav19.Click
        ' No Trim or other cleanup is applied, so a Tag entered as " 19" reaches Action_Table with
        ' its leading space still in place.
        CODICE_TAVOLO = Tav19.Tag.ToString
        Action_Table()
    End Sub

    ''' <summary>
    ''' The Handles clause is the only link between the button and this handler. Removing it still
    ''' compiles, but clicks on Tav20 would then run nothing.
    ''' </summary>
    Private Sub Tav20_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav20.Click
        ' The Tag is read at click time and not cached anywhere, so a Tag changed while the
        ' program runs takes effect on the very next click.
        CODICE_TAVOLO = Tav20.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav21_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav21.Click
        ' Nothing here checks that Tags are unique. If Tav21 and another button share the same
        ' Tag, both assign the same value and open the same table.
        CODICE_TAVOLO = Tav21.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav22_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav22.Click
        ' CODICE_TAVOLO is not cleared after Action_Table returns, so it keeps the code of the
        ' last button clicked until another handler overwrites it.
        CODICE_TAVOLO = Tav22.Tag.ToString
        Action_Table()
    End Sub

    ''' <summary>
    ''' The parameter list has to keep the (Object, EventArgs) shape of the Click event, or the
    ''' Handles clause no longer compiles.
    ''' </summary>
    Private Sub Tav23_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav23.Click
        CODICE_TAVOLO = Tav23.Tag.ToString
        Action_Table()
    End Sub

    ''' <summary>
    ''' Handles only works on fields declared WithEvents, so Tav24 must be declared that way in the
    ''' designer part of this partial class. Deleting the button in the designer turns this line
    ''' into a compile error.
    ''' </summary>
    Private Sub Tav24_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav24.Click
        CODICE_TAVOLO = Tav24.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav25_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav25.Click
        ' Worked case: with Tav25.Tag set to the Integer 25, CODICE_TAVOLO becomes "25" and
        ' Action_Table then runs with that value.
        CODICE_TAVOLO = Tav25.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav26_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav26.Click
        CODICE_TAVOLO = Tav26.Tag.ToString
        Action_Table()
    End Sub

    ''' <summary>
    ''' Each click overwrites CODICE_TAVOLO completely. If Tav27 is tapped after Tav26, the value is
    ''' Tav27's Tag and nothing of Tav26's remains.
    ''' </summary>
    Private Sub Tav27_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav27.Click
        CODICE_TAVOLO = Tav27.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav28_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav28.Click
        CODICE_TAVOLO = Tav28.Tag.ToString
        Action_Table()
    End Sub

    ''' <summary>
    ''' Handlers are Private, so they can only be reached through the Click events wired by their
    ''' Handles clauses or from other code inside frmMain.
    ''' </summary>
    Private Sub Tav29_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav29.Click
        CODICE_TAVOLO = Tav29.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav30_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav30.Click
        CODICE_TAVOLO = Tav30.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav31_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav31.Click
        CODICE_TAVOLO = Tav31.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav32_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav32.Click
        CODICE_TAVOLO = Tav32.Tag.ToString
        Action_Table()
    End Sub

    ''' <summary>
    ''' The button number in the name and the table code are independent. Tav33 with a Tag of "5"
    ''' opens the same table as a button tagged "5", whatever its name.
    ''' </summary>
    Private Sub Tav33_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav33.Click
        CODICE_TAVOLO = Tav33.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav34_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav34.Click
        CODICE_TAVOLO = Tav34.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav35_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav35.Click
        CODICE_TAVOLO = Tav35.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav36_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav36.Click
        CODICE_TAVOLO = Tav36.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav37_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav37.Click
        CODICE_TAVOLO = Tav37.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav38_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav38.Click
        CODICE_TAVOLO = Tav38.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav39_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav39.Click
        CODICE_TAVOLO = Tav39.Tag.ToString
        Action_Table()
    End Sub

    ''' <summary>
    ''' The assignment and the call are two separate statements, so anything inserted between them
    ''' that also writes CODICE_TAVOLO would change which table Action_Table sees.
    ''' </summary>
    Private Sub Tav40_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav40.Click
        CODICE_TAVOLO = Tav40.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav41_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav41.Click
        CODICE_TAVOLO = Tav41.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav42_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav42.Click
        CODICE_TAVOLO = Tav42.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav43_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav43.Click
        CODICE_TAVOLO = Tav43.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav44_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav44.Click
        CODICE_TAVOLO = Tav44.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav45_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav45.Click
        CODICE_TAVOLO = Tav45.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav46_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav46.Click
        CODICE_TAVOLO = Tav46.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav47_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav47.Click
        CODICE_TAVOLO = Tav47.Tag.ToString
        Action_Table()
    End Sub

    ''' <summary>
    ''' Handlers in this region follow one another in button order, Tav16 through Tav60, with no
    ''' other code between them until Tav60.
    ''' </summary>
    Private Sub Tav48_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav48.Click
        CODICE_TAVOLO = Tav48.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav49_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav49.Click
        CODICE_TAVOLO = Tav49.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav50_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav50.Click
        CODICE_TAVOLO = Tav50.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav51_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav51.Click
        CODICE_TAVOLO = Tav51.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav52_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav52.Click
        CODICE_TAVOLO = Tav52.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav53_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav53.Click
        CODICE_TAVOLO = Tav53.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav54_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav54.Click
        CODICE_TAVOLO = Tav54.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav55_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav55.Click
        CODICE_TAVOLO = Tav55.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav56_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav56.Click
        CODICE_TAVOLO = Tav56.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav57_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav57.Click
        CODICE_TAVOLO = Tav57.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav58_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav58.Click
        CODICE_TAVOLO = Tav58.Tag.ToString
        Action_Table()
    End Sub

    Private Sub Tav59_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav59.Click
        CODICE_TAVOLO = Tav59.Tag.ToString
        Action_Table()
    End Sub

    ''' <summary>
    ''' Timer2_Tick and BtnAggiorna_Click come right after this handler inside the same region, so
    ''' the Tav016-Tav060 region also holds the refresh code, not only table buttons.
    ''' </summary>
    Private Sub Tav60_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav60.Click

        ' The blank line above changes nothing, and this handler behaves the same as every other
        ' table handler.
        CODICE_TAVOLO = Tav60.Tag.ToString
        Action_Table()
    End Sub
    ''' <summary>
    ''' Periodic refresh of the table buttons from the shared status file. The buttons are rebuilt
    ''' only when LoadFileTavoli returns True, so a tick that reports False leaves the current
    ''' buttons as they are. The True argument here differs from the False used by the manual
    ''' refresh below.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        'Verifica stato aggiornamento tavoli
        If mTavoli.LoadFileTavoli(True) Then ImpostaTavoli()

    End Sub
    ''' <summary>
    ''' Manual refresh on request. It turns timer handling off around a forced load, so the periodic
    ''' reload cannot overlap with it.
    ''' </summary>
    Private Sub BtnAggiorna_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAggiorna.Click
        ' On the Compact Framework the wait cursor is shown through Cursor.Current. It stays
        ' visible until it is reset to Default at the end of this method.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        'disabilita timer tavoli
        TIMER_ENABLED = False
        ' The reset comes before the load, so LoadFileTavoli runs against the reset state. Keep
        ' these two calls in this order.
        mTavoli.ResetProgUpdate(0)

        ' ImpostaTavoli runs only when the load reports True, the same rule the timer tick
        ' follows.
        If mTavoli.LoadFileTavoli(False) Then ImpostaTavoli()

        'abilita timer tavoli
        TIMER_ENABLED = True

        ' This line is reached only if nothing above throws. There is no Try/Finally, so an
        ' exception skips both the cursor reset and the line that turns timer handling back on.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
#End Region
    ''' <summary>
    ''' Tav61 to Tav80, along with Tav89, sit outside any Region block. Regions only fold code in
    ''' the editor and have no effect when the program runs.
    ''' </summary>
    Private Sub Tav61_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav61.Click
        CODICE_TAVOLO = Tav61.Tag.ToString
        Action_Table()
    End Sub
    Private Sub Tav62_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav62.Click
        CODICE_TAVOLO = Tav62.Tag.ToString
        Action_Table()
    End Sub
    Private Sub Tav63_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav63.Click
        CODICE_TAVOLO = Tav63.Tag.ToString
        Action_Table()
    End Sub
    Private Sub Tav64_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav64.Click
        CODICE_TAVOLO = Tav64.Tag.ToString
        Action_Table()
    End Sub
    ''' <summary>
    ''' Tav65 is one of the unregioned handlers. Look for it by name, since it is not grouped under
    ''' a region label.
    ''' </summary>
    Private Sub Tav65_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav65.Click
        CODICE_TAVOLO = Tav65.Tag.ToString
        Action_Table()
    End Sub
    Private Sub Tav66_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav66.Click
        CODICE_TAVOLO = Tav66.Tag.ToString
        Action_Table()
    End Sub
    Private Sub Tav67_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav67.Click
        CODICE_TAVOLO = Tav67.Tag.ToString
        Action_Table()
    End Sub
    Private Sub Tav68_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav68.Click
        CODICE_TAVOLO = Tav68.Tag.ToString
        Action_Table()
    End Sub
    Private Sub Tav69_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav69.Click
        CODICE_TAVOLO = Tav69.Tag.ToString
        Action_Table()
    End Sub
    Private Sub Tav70_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav70.Click
        CODICE_TAVOLO = Tav70.Tag.ToString
        Action_Table()
    End Sub
    Private Sub Tav71_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav71.Click
        CODICE_TAVOLO = Tav71.Tag.ToString
        Action_Table()
    End Sub
    Private Sub Tav72_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav72.Click
        CODICE_TAVOLO = Tav72.Tag.ToString
        Action_Table()
    End Sub
    Private Sub Tav73_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav73.Click
        ' Worked case: a String Tag of "73" is returned as is by ToString, so CODICE_TAVOLO
        ' becomes "73" with no conversion.
        CODICE_TAVOLO = Tav73.Tag.ToString
        Action_Table()

    End Sub
    Private Sub Tav74_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav74.Click
        CODICE_TAVOLO = Tav74.Tag.ToString
        Action_Table()
    End Sub
    Private Sub Tav75_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav75.Click
        CODICE_TAVOLO = Tav75.Tag.ToString
        Action_Table()
    End Sub
    Private Sub Tav76_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav76.Click
        CODICE_TAVOLO = Tav76.Tag.ToString
        Action_Table()
    End Sub
    Private Sub Tav77_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav77.Click
        CODICE_TAVOLO = Tav77.Tag.ToString
        Action_Table()
    End Sub
    Private Sub Tav78_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav78.Click
        CODICE_TAVOLO = Tav78.Tag.ToString
        Action_Table()
    End Sub
    Private Sub Tav79_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav79.Click
        CODICE_TAVOLO = Tav79.Tag.ToString
        Action_Table()
    End Sub
    ''' <summary>
    ''' Tav80 ends the unregioned run of consecutive handlers. The next handler is Tav89, not Tav81.
    ''' </summary>
    Private Sub Tav80_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav80.Click
        CODICE_TAVOLO = Tav80.Tag.ToString
        Action_Table()
    End Sub
    ''' <summary>
    ''' Tav89's handler sits here, after Tav80, and not inside the Tav081-Tav100 region below, which
    ''' goes straight from Tav88 to Tav90. Searching that region for Tav89 will not find it.
    ''' </summary>
    Private Sub Tav89_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav89.Click
        CODICE_TAVOLO = Tav89.Tag.ToString
        Action_Table()
    End Sub

#Region "Tav081-Tav100"
    ''' <summary>
    ''' The region bounds follow button numbers only. As with every other handler, the table that
    ''' opens comes from the Tag at click time.
    ''' </summary>
    Private Sub Tav81_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav81.Click
        CODICE_TAVOLO = Tav81.Tag.ToString
        Action_Table()
    End Sub
    Private Sub Tav82_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav82.Click
        CODICE_TAVOLO = Tav82.Tag.ToString
        Action_Table()
    End Sub
    Private Sub Tav83_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav83.Click
        CODICE_TAVOLO = Tav83.Tag.ToString
        Action_Table()
    End Sub
    Private Sub Tav84_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav84.Click
        CODICE_TAVOLO = Tav84.Tag.ToString
        Action_Table()
    End Sub
    Private Sub Tav85_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav85.Click
        CODICE_TAVOLO = Tav85.Tag.ToString
        Action_Table()
    End Sub
    Private Sub Tav86_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav86.Click
        CODICE_TAVOLO = Tav86.Tag.ToString
        Action_Table()
    End Sub
    Private Sub Tav87_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav87.Click
        CODICE_TAVOLO = Tav87.Tag.ToString
        Action_Table()
    End Sub
    ''' <summary>
    ''' Tav88 is followed directly by Tav90 in this region because Tav89's handler is declared
    ''' earlier in the file.
    ''' </summary>
    Private Sub Tav88_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav88.Click
        CODICE_TAVOLO = Tav88.Tag.ToString
        Action_Table()
    End Sub
    ''' <summary>
    ''' Order of declaration has no effect on event wiring. Each Handles clause binds its own button
    ''' no matter where the Sub is placed.
    ''' </summary>
    Private Sub Tav90_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav90.Click
        CODICE_TAVOLO = Tav90.Tag.ToString
        Action_Table()
    End Sub
    Private Sub Tav91_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav91.Click
        CODICE_TAVOLO = Tav91.Tag.ToString
        Action_Table()
    End Sub
    Private Sub Tav92_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav92.Click
        CODICE_TAVOLO = Tav92.Tag.ToString
        Action_Table()
    End Sub
    Private Sub Tav93_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav93.Click
        CODICE_TAVOLO = Tav93.Tag.ToString
        Action_Table()
    End Sub
    Private Sub Tav94_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav94.Click
        CODICE_TAVOLO = Tav94.Tag.ToString
        Action_Table()
    End Sub
    Private Sub Tav95_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav95.Click
        CODICE_TAVOLO = Tav95.Tag.ToString
        Action_Table()
    End Sub
    Private Sub Tav96_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav96.Click
        CODICE_TAVOLO = Tav96.Tag.ToString
        Action_Table()
    End Sub
    ''' <summary>
    ''' If two handlers named the same button in their Handles clauses, a single click would run
    ''' both, and CODICE_TAVOLO would hold whatever the later one assigned when its Action_Table
    ''' call ran.
    ''' </summary>
    Private Sub Tav97_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav97.Click
        CODICE_TAVOLO = Tav97.Tag.ToString
        Action_Table()
    End Sub
    Private Sub Tav98_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav98.Click
        CODICE_TAVOLO = Tav98.Tag.ToString
        Action_Table()
    End Sub
    Private Sub Tav99_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav99.Click
        CODICE_TAVOLO = Tav99.Tag.ToString
        Action_Table()
    End Sub
    ''' <summary>
    ''' Tav100 is the highest-numbered handler in the file. A button with a higher number needs its
    ''' own Sub with its Handles clause and body both naming that button.
    ''' </summary>
    Private Sub Tav100_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tav100.Click
        ' Worked case: if Tav100.Tag holds the Integer 100, ToString gives "100", and that text is
        ' what Action_Table finds in CODICE_TAVOLO.
        CODICE_TAVOLO = Tav100.Tag.ToString
        Action_Table()
    End Sub
#End Region
End Class
