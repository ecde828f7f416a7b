' Converts text cells of the current Excel selection between scripts while the sosko window shows
' progress and elapsed time. konvert checks the selection size and cleans up afterwards. konvertor
' converts cell by cell until it finishes or the window is hidden. A one-second timer fills
' sbrojac, and each cell's status update shows it.
Imports SrConvNet.SrConvNet

Public Class Ribbon1

    Dim Rang As Microsoft.Office.Interop.Excel.Range
    Dim brojac, minuta, sekundi As Integer
    Dim sbrojac, sminuta, ssekundi As String
    Private WithEvents t As New Timers.Timer(1000)
    Dim celc As Long = 0

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button1.Click

        konvert(True)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button2.Click

        konvert(False)

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs) Handles Button3.Click

        MessageBox.Show("YuConvNet" & vbCrLf & "Konvertuje tekstualna polja selektovanog opsega između latinice i ćirilice." & vbCrLf & "Verzija: " & Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString, "O programu")

    End Sub

    Private Sub konvert(ByVal b As Boolean)

        ' When the selection is not a cell range, TryCast gives Nothing and nothing is converted.
        Rang = TryCast(Globals.ThisAddIn.Application.Selection, Microsoft.Office.Interop.Excel.Range)
        If Rang Is Nothing Then Exit Sub
        celc = Rang.Cells.CountLarge
        If Rang.Cells.CountLarge > 1000 Then 'pitati
            If MessageBox.Show("Odabrali ste " & celc & " ćelija." & " Konverzija će dugo trajati." & " Da li želite da nastavite?", "Pitanje", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                konvertor(b)
            End If
        Else
            konvertor(b)
        End If
        ' Runs even after a declined prompt or a cancel; hiding the window also turns Excel events
        ' back on.
        t.Stop() 'prekida merenje vremena
        brojac = 0 'resetuje brojac
        Globals.ThisAddIn.sos.Hide()

    End Sub

    Private Sub konvertor(ByVal b As Boolean)

        Dim proba As Double = 55.2
        Dim runovi As Long = 0
        brojac = 0

        t.Start() 'pokreće merenje vremena

        Globals.ThisAddIn.sos.Show() 'prikazuje progresbar
        Globals.ThisAddIn.sos.ShowStatus("", "", 0)

        With Globals.ThisAddIn.Application
            For Each cella As Microsoft.Office.Interop.Excel.Range In Rang.Cells
                ' Clicking X hides the window, and ShowStatus's DoEvents lets that click run
                ' mid-loop; cells already converted stay converted.
                If Globals.ThisAddIn.sos.Visible = False Then

                    Exit Sub

                End If

                runovi += 1
                ' The percent is rounded by CInt; for example, cell 3 of 8 gives 37.5, which
                ' becomes 38.
                Globals.ThisAddIn.sos.ShowStatus("obrađujem ćeliju: " & runovi, sbrojac, CInt(runovi / celc * 100))

                ' Skips empty cells, formulas and values that parse as dates or numbers; proba only
                ' receives the parse result.
                If cella.Value2 IsNot Nothing AndAlso Not cella.HasFormula AndAlso Not DateTime.TryParse(cella.Value2, New DateTime) AndAlso Not Double.TryParse(cella.Value2, proba) Then
                    Try
                        cella.Value2 = cir2lat(cella.Value2, b)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If

            Next
        End With
    End Sub
    ''' <summary>
    ''' Formats seconds as mm:ss within the hour; for example, 3725 gives 62-60=2 minutes and
    ''' 3725-3600-120=5 seconds, so "02:05".
    ''' </summary>
    Private Function formatirajVreme(ByVal ta As Integer) As String

        minuta = CInt(Math.Floor(ta / 60) - Math.Floor(ta / 3600) * 60)
        sekundi = CInt(ta - Math.Floor(ta / 3600) * 3600 - minuta * 60)
        If minuta.ToString.Length = 1 Then
            sminuta = "0" & minuta
        Else
            sminuta = minuta
        End If

        If sekundi.ToString.Length = 1 Then
            ssekundi = "0" & sekundi
        Else
            ssekundi = sekundi
        End If

        Return sminuta & ":" & ssekundi

    End Function

    Private Sub t_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles t.Elapsed

        brojac += 1
        sbrojac = formatirajVreme(brojac)

    End Sub


    Private Sub Ribbon1_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Close
        ' Saves the window position that sosko writes to the settings whenever it moves.
        My.MySettings.Default.Save()
    End Sub
End Class
