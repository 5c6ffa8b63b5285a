' Computes pipe totals on a form as the user types: KeyPress handlers limit the four input boxes
' to digits, backspace and, where allowed, one decimal comma, and each TextChanged handler reruns
' BerechnenLänge and then BerechnenGewicht. BerechnenLänge multiplies piece length by piece count
' into the shared string gesamtlang, rounds it to a whole number and inserts dot thousands
' separators. BerechnenGewicht validates the inputs, calls BerechnenLänge again, derives a
' per-length weight and a total weight from gesamtlang, and rounds both by editing their string
' forms. Nothing is calculated until both the outer-diameter and wall-thickness boxes have changed
' at least once, and validation failures appear as text in ErrorM.
Option Explicit On
Option Infer Off
Imports System.Windows.Forms
Public Class Pipecalulator
    ''' <summary>
    ''' Parsed inputs for BerechnenGewicht; wandequ holds half the outer diameter, which is the
    ''' upper bound for the wall thickness.
    ''' </summary>
    Dim masse, Außend, Wands, länge, wandequ As Double
    ''' <summary>
    ''' Shared by the three decimal KeyPress handlers; the wall and diameter handlers recompute it
    ''' only when a separator key is pressed, so for other keys it keeps whatever value the last
    ''' handler left.
    ''' </summary>
    Dim komma As Boolean
    ''' <summary>
    ''' Results are held as strings because rounding and grouping are done by editing characters;
    ''' gesamtlang is written by BerechnenLänge and read by BerechnenGewicht, so BerechnenLänge must
    ''' run first.
    ''' </summary>
    Dim gewicht, gesamtlang, gesamtgew As String
    Dim count, count1, langstring, pointlength, lang As Integer

    ''' <summary>
    ''' Each flag is set by its box's TextChanged handler and never cleared; both must be True
    ''' before either calculation runs, so typing only length and count shows nothing.
    ''' </summary>
    Dim inputWandstärke As Boolean = False
    Dim inputAußendurchmesser As Boolean = False



    Private Sub Wandstärke_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Wandstärke.KeyPress

        ' The text is scanned for an existing comma only when a comma or a period is typed.
        If (Asc(e.KeyChar) = 44) Or (Asc(e.KeyChar) = 46) Then
            komma = False
            For i As Integer = 0 To Wandstärke.TextLength - 1
                If Wandstärke.Text(i) = "," Then
                    komma = True
                End If
            Next
        End If

        If Not (komma) Then
            ' A period is rewritten to a comma, so the box only ever holds commas, which CDbl
            ' later reads according to the current culture.
            If e.KeyChar = "." Then
                e.KeyChar = ","
            End If

            Select Case Asc(e.KeyChar)
                Case 48 To 57, 8, 44, 46   'nur Zahlen zulassen
                Case Else
                    ' Setting Handled drops the keystroke, so letters and other symbols never
                    ' reach the text.
                    e.Handled = True
            End Select

        Else
            ' With a comma already present, both separators are rejected, which keeps the value to
            ' at most one decimal comma.
            Select Case Asc(e.KeyChar)
                Case 48 To 57, 8   'nur Zahlen zulassen
                Case Else
                    e.Handled = True
            End Select

        End If
    End Sub


    ''' <summary>
    ''' Same filtering as Wandstärke_KeyPress, applied to the outer diameter box.
    ''' </summary>
    Private Sub Außendurchmesser_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Außendurchmesser.KeyPress


        If (Asc(e.KeyChar) = 44) Or (Asc(e.KeyChar) = 46) Then
            komma = False
            For i As Integer = 0 To Außendurchmesser.TextLength - 1
                If Außendurchmesser.Text(i) = "," Then
                    komma = True
                End If
            Next
        End If

        If Not (komma) Then
            If e.KeyChar = "." Then
                e.KeyChar = ","
            End If

            Select Case Asc(e.KeyChar)
                Case 48 To 57, 8, 44, 46   'nur Zahlen zulassen
                Case Else
                    e.Handled = True
            End Select

        Else
            Select Case Asc(e.KeyChar)
                Case 48 To 57, 8   'nur Zahlen zulassen
                Case Else
                    e.Handled = True
            End Select

        End If
    End Sub

    Private Sub Rohrlänge_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Rohrlänge.KeyPress

        ' Unlike the other two filters, this one recomputes komma on every key, and count records
        ' the index of the last comma.
        komma = False
        For i As Integer = 0 To Rohrlänge.TextLength - 1

            If Rohrlänge.Text(i) = "," Then
                komma = True
                count = i
            End If
        Next
        langstring = count + 2
        ' Stops input after three decimals. For "12,34", count is 2, langstring is 4 and
        ' TextLength - 1 is 4, so a digit is accepted. For "12,345", TextLength - 1 is 5, so only
        ' backspace passes, unless text is selected or the caret sits at or before the comma.
        If (Rohrlänge.TextLength - 1) <= langstring Or Rohrlänge.SelectionLength > 0 Or Rohrlänge.SelectionStart <= count Then
            If Not (komma) Then
                If e.KeyChar = "." Then
                    e.KeyChar = ","
                End If
                Select Case Asc(e.KeyChar)
                    Case 48 To 57, 8, 44, 46 'nur Zahlen zulassen
                    Case Else
                        e.Handled = True
                End Select
            Else
                Select Case Asc(e.KeyChar)
                    Case 48 To 57, 8   'nur Zahlen zulassen
                    Case Else
                        e.Handled = True
                End Select
            End If
        Else
            ' Only backspace is accepted once the decimal limit is reached.
            Select Case Asc(e.KeyChar)
                Case 8
                Case Else
                    e.Handled = True
            End Select
        End If


    End Sub

    Private Sub Stück_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Stück.KeyPress
        ' Piece count accepts whole numbers only, so no separator is allowed.
        Select Case Asc(e.KeyChar)
            Case 48 To 57, 8   'nur Zahlen zulassen
            Case Else
                e.Handled = True
        End Select
    End Sub

    Private Sub Stück_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Stück.TextChanged
        'Massenberechung der Gesamtlänge
        BerechnenLänge()
        ' Length is computed first because BerechnenGewicht reads gesamtlang; the weight routine
        ' runs last, so its ErrorM text is the one left on screen.
        BerechnenGewicht()
    End Sub

    Private Sub Rohrlänge_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rohrlänge.TextChanged
        BerechnenLänge()
        BerechnenGewicht()
    End Sub

    Private Sub Außendurchmesser_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Außendurchmesser.TextChanged
        inputAußendurchmesser = True
        BerechnenLänge()
        BerechnenGewicht()
    End Sub

    Private Sub Wandstärke_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Wandstärke.TextChanged
        inputWandstärke = True
        BerechnenLänge()
        BerechnenGewicht()
    End Sub

    ''' <summary>
    ''' Fills Gesamtlänge with length times count, rounded to a whole number and grouped; on an
    ''' empty or out-of-range input it writes a message to ErrorM instead.
    ''' </summary>
    Private Sub BerechnenLänge()

        If inputAußendurchmesser = True And inputWandstärke = True Then    'Abfrage ob bereites vergekommene Eingaben existieren
            'Berechnung Gesamtlänge
            If Not (Rohrlänge.Text = "" Or Rohrlänge.Text = ",") Then
                If Not (Stück.Text = "") Then
                    ' Lengths above 30 are rejected with a message, and Gesamtlänge keeps its
                    ' previous text.
                    If CDbl(Rohrlänge.Text) <= 30 Then

                        ' CStr formats with the current culture, so the comma search below depends
                        ' on a comma decimal separator.
                        gesamtlang = CStr(CDbl(Rohrlänge.Text) * CDbl(Stück.Text))
                        count1 = 0
                        ' When either factor is zero, the raw product string is shown without
                        ' rounding or grouping.
                        If Not (CDbl(Rohrlänge.Text) = 0) And Not (CDbl(Stück.Text) = 0) Then        'Nur rechnen wenn Eingaben in Textfelder existieren!
                            For i As Integer = 0 To gesamtlang.Length - 1       'Suche der Stelle , an der es (,) gibt und wie weit zurück gebeben werden muss wenn Cint =0 dann bis zur 1.Stelle
                                If gesamtlang(i) = "," Then
                                    count1 = i
                                End If
                            Next i
                            ' count1 stays 0 when the product has no comma, so whole-number
                            ' products skip rounding.
                            If gesamtlang.Length - count1 >= 1 And count1 <> 0 Then       'wenn es eine Kommastelle existiert ; sonst ist gesamtlang.length - count1 = 1

                                'Runden der Ergebnisse
                                pointlength = 1
                                ' Rounds half up on the first decimal only. For 2,5 × 3 the
                                ' product is "7,5"; the digit "5" triggers adding 1 to give "8,5",
                                ' and the Remove below cuts at the comma to leave "8". "4,2"
                                ' becomes "4".
                                If gesamtlang(count1 + pointlength) >= "5" Then  'runden
                                    gesamtlang = CStr((CDbl(gesamtlang) + 1))
                                    ' The comma is located again because adding 1 can lengthen the
                                    ' integer part, as when 9,6 becomes 10,6.
                                    count1 = gesamtlang.IndexOf(",")
                                End If
                                gesamtlang = gesamtlang.Remove(count1, gesamtlang.Length - count1)
                            End If
                            lang = gesamtlang.Length
                            ' Inserts a dot three places from the right and steps left: "1234567"
                            ' becomes "1234.567", then "1.234.567".
                            Do While lang >= 4                          'Punktierung
                                gesamtlang = gesamtlang.Insert(lang - 3, ".")
                                lang -= 3
                            Loop
                        End If
                        'Textausgabe Geamtlangewicht
                        Gesamtlänge.Text = gesamtlang
                        ErrorM.Text = ""
                    Else
                        ErrorM.Text = "Eingabe Rohrlänge 0 - 30,000 m erlaubt!"
                    End If
                Else
                    ErrorM.Text = "Bitte geben Sie eine Stückzahl ein!"
                End If
            Else
                ErrorM.Text = "Bitte geben Sie eine Rohrlänge ein!"
            End If
        End If
    End Sub


    ''' <summary>
    ''' Validates all four inputs in a fixed order and, if they pass, fills Einzelgewicht and
    ''' Gesamtgewicht; the first failing check sets ErrorM and leaves both outputs unchanged.
    ''' </summary>
    Sub BerechnenGewicht()

        If inputAußendurchmesser = True And inputWandstärke = True Then    'Abfrage ob bereites vergekommene Eingaben existieren
            'Berechnung Gewicht
            If Not (Außendurchmesser.Text = "" Or Außendurchmesser.Text = ",") Then                                                ' Auf leere Eingaben überprüfen
                If Not (Wandstärke.Text = "" Or Wandstärke.Text = ",") Then                                                ' Auf leere Eingaben überprüfen
                    If Not (Rohrlänge.Text = "" Or Rohrlänge.Text = ",") Then                                                ' Auf leere Eingaben überprüfen
                        If Not (Stück.Text = "") Then                                                ' Auf leere Eingaben überprüfen
                            Wands = CDbl(Wandstärke.Text)                                              ' Convertierung in double zur Berechnung
                            Außend = CDbl(Außendurchmesser.Text)
                            wandequ = Außend * 0.5
                            länge = CDbl(Rohrlänge.Text)
                            ' The checks run in order: outer diameter from 10 to 3500, then wall
                            ' thickness at most half the diameter, then length at most 30.
                            If Außend >= 10 And Außend <= 3500 Then    'wenn der Außendurchmesser im Wertebereich ist 
                                If wandequ >= Wands Then    'wenn Wandstärke im bereich sich befindet 
                                    If länge <= 30 Then

                                        ErrorM.Text = ""
                                        ' Recomputes gesamtlang from the current inputs before the
                                        ' total weight reads it; with the checks above passed, it
                                        ' takes its success path.
                                        BerechnenLänge()

                                        ' Per-length weight from outer diameter and wall
                                        ' thickness: 100 and 5 give (100 - 5) × 5 × 0.0246615 =
                                        ' 11,7142125.
                                        gewicht = CStr((CDbl(Außendurchmesser.Text) - CDbl(Wandstärke.Text)) * CDbl(Wandstärke.Text) * 0.0246615)
                                        ' Multiplies by the rounded, grouped gesamtlang and
                                        ' divides by 1000; with gesamtlang "8" this gives
                                        ' 0,0937137.
                                        gesamtgew = CStr(CDbl(gewicht) * CDbl(gesamtlang) / 1000)
                                        ' When this check fails, both strings are shown unrounded,
                                        ' exactly as computed.
                                        If CDbl(gewicht) >= 0 And CDbl(gesamtgew) >= 0 Then                              'Abfrage zum Schutz der Berechnung vor Negativwerten, durch die vorausfülende Berechnung
                                            ' count1 defaults to the full length, so a value
                                            ' without a comma counts as having no decimals.
                                            count1 = gewicht.Length
                                            For i As Integer = 0 To gewicht.Length - 1       'Suche der Stelle , an der es (,) gibt und wie weit zurück gebeben werden muss wenn Cint =0 dann bis zur 1.Stelle
                                                If gewicht(i) = "," Then
                                                    count1 = i
                                                End If
                                            Next
                                            ' Length minus the comma index counts the comma plus
                                            ' the decimals, so a result above 5 means at least
                                            ' five decimals. The fifth decimal decides rounding
                                            ' and four are kept: "11,7142125" has "1" there and is
                                            ' cut to "11,7142".
                                            If gewicht.Length - count1 > 5 Then
                                                'Runden der Ergebnisse
                                                pointlength = 5
                                                If gewicht(count1 + pointlength) >= "5" Then  'runden
                                                    ' Adding 0.0001 carries the round-up into the fourth
                                                    ' decimal before truncation.
                                                    gewicht = CStr((CDbl(gewicht) + 0.0001))
                                                End If
                                                gewicht = gewicht.Remove(count1 + pointlength, gewicht.Length - pointlength - count1)
                                            End If
                                            ' Groups the integer part: "1234,5678" with count1 at
                                            ' 4 gets a dot at index 1, giving "1.234,5678".
                                            Do While count1 >= 4                          'Punktierung
                                                gewicht = gewicht.Insert(count1 - 3, ".")
                                                count1 -= 4
                                            Loop
                                            ' The total weight is rounded the same way, but to
                                            ' three decimals, judged on the fourth.
                                            count1 = gesamtgew.Length
                                            If Not (CDbl(Rohrlänge.Text) = 0) And Not (CDbl(Stück.Text) = 0) Then        'Nur rechnen wenn Eingaben in Textfelder existieren!
                                                For i As Integer = 0 To gesamtgew.Length - 1       'Suche der Stelle , an der es (,) gibt und wie weit zurück gebeben werden muss wenn Cint =0 dann bis zur 1.Stelle
                                                    If gesamtgew(i) = "," Then
                                                        count1 = i
                                                    End If
                                                Next i
                                                If gesamtgew.Length - count1 > 4 Then
                                                    'Runden der Ergebnisse
                                                    pointlength = 4
                                                    ' "0,0937137" has "7" as its fourth decimal, so
                                                    ' 0.001 is added to give "0,0947137", and truncation
                                                    ' leaves "0,094".
                                                    If gesamtgew(count1 + pointlength) >= "5" Then  'runden
                                                        gesamtgew = CStr((CDbl(gesamtgew) + 0.001))
                                                    End If
                                                    gesamtgew = gesamtgew.Remove(count1 + pointlength, gesamtgew.Length - pointlength - count1)
                                                End If
                                                Do While count1 >= 4                          'Punktierung
                                                    gesamtgew = gesamtgew.Insert(count1 - 3, ".")
                                                    count1 -= 3
                                                Loop
                                            End If
                                        End If
                                        'Textausgabe Geamtlangewicht
                                        Einzelgewicht.Text = gewicht
                                        Gesamtgewicht.Text = gesamtgew

                                    Else

                                        ErrorM.Text = "Eingabe Rohrlänge 0 - 30,000 m erlaubt!"
                                    End If
                                Else
                                    ErrorM.Text = "Wandstärke max. 50 % des Außendurchmessers erlaubt!"
                                End If
                            Else
                                ErrorM.Text = "Eingabe Außendurchmesser 10 - 3.500 mm erlaubt!"
                            End If
                        Else
                            ErrorM.Text = "Bitte geben Sie eine Stückzahl ein!"
                        End If
                    Else
                        ErrorM.Text = "Bitte geben Sie eine Rohrlänge ein!"
                    End If


                Else
                    ErrorM.Text = "Bitte geben Sie eine Wandstärke ein!"
                End If
            Else
                ErrorM.Text = "Bitte geben Sie einen Außendurchemesser ein!"
            End If
        End If
    End Sub


    Private Sub BerechnenGesamtGewicht()
    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    End Sub

    Private Sub Pipecalculator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load


        ' ErrorM is made red on load so validation messages stand out from the results.
        ErrorM.ForeColor = Drawing.Color.Red

    End Sub
    Private Sub Pipecalculator_changed(ByVal sender As System.Object, ByVal e As EventArgs) Handles MyBase.SizeChanged

    End Sub

    Private Sub Pipecalculator_closed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.Closed


    End Sub



End Class
