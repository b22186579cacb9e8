Public Class Form1
    ''' <summary>
    ''' Parallel arrays: index i in every array is the same flight. A bound of 50 gives indices 0 to
    ''' 50, so at most 51 records fit.
    ''' </summary>
    Dim gintFlightNum(50) As Integer, gstrDeparture(50) As String, gstrArrival(50) As String, gintDepartTime(50) As Integer, gstrDepartAorP(50) As String,
              gintArrivalTime(50) As Integer, gstrArrivalAorP(50) As String, gdecFare(50) As Decimal
    'Creating an array to hold the values of the text file


    Dim gintlastrecord As Integer


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim x As IO.StreamReader

        x = IO.File.OpenText("Flights.txt")
        'Opens text file called flight

        Dim i As Integer

        i = 0
        'counter variable

        ' Reading stops at the arrays' bound, so records after the 51st are not loaded.
        While (x.Peek <> -1 And i <= UBound(gintFlightNum))
            ' Each record is eight lines in this fixed order (number, departure city, arrival
            ' city, departure time, AM/PM, arrival time, AM/PM, fare). Changing the file layout
            ' means changing these reads together.
            gintFlightNum(i) = x.ReadLine
            gstrDeparture(i) = x.ReadLine
            gstrArrival(i) = x.ReadLine
            gintDepartTime(i) = x.ReadLine
            gstrDepartAorP(i) = x.ReadLine
            gintArrivalTime(i) = x.ReadLine
            gstrArrivalAorP(i) = x.ReadLine
            gdecFare(i) = x.ReadLine
            'these read calls are reading values from the text file (flights.txt) into the corresponding arrays

            i = i + 1
            'increment counter variable
        End While
        x.Close()

        ' An empty file leaves i at 0, so this is -1 and every For loop up to it runs zero times.
        gintlastrecord = i - 1
        'This is the last record.  i will be one greater than last record # because counter is being
        'incremented at the end of the loop

    End Sub

    Private Sub btndisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndisplay.Click

        lblMessage.Text = "Displaying all flights."

        'using the subroutine called displayall (scroll)
        displayall()
    End Sub


    Private Sub displayall()

        Dim i As Integer

        lstFlights.Items.Clear()
        'clears list

        '------------------------------------------------------------------------
        'Uses the lastrecord which contains the index value for the last record in the arrays.

        For i = 0 To gintlastrecord
            ' Sub-items must follow the column header order: Flight #, Departing City, Departure
            ' Time, Arrival City, Arrival Time, Fare.
            Dim x As New ListViewItem(gintFlightNum(i).ToString)
            x.SubItems.Add(gstrDeparture(i).ToString)
            ' The time shows as number, space, suffix, so 930 and "AM" give "930 AM".
            x.SubItems.Add(gintDepartTime(i) & " " & gstrDepartAorP(i).ToString)
            x.SubItems.Add(gstrArrival(i).ToString)
            x.SubItems.Add(gintArrivalTime(i) & " " & gstrArrivalAorP(i).ToString)
            ' "C" formats the fare as currency in the current culture.
            x.SubItems.Add(gdecFare(i).ToString("C"))
            lstFlights.Items.Add(x)
        Next
        ' ---------------------------------------------------------------

    End Sub


    Private Sub btnSearchFlightNumber_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearchFlightNumber.Click

        Dim z As String, x As Integer
        'z holds the flight number entered in the input box
        Dim i As Integer, k As Integer
        'k will be used to collect the record number if the flight number is found. 
        'It is set to -1 when the flight number is not found.

        z = InputBox("Please enter flight number", , "Input Flight Number")
        lblMessage.Text = "Searching for flight " & z

        ' The match compares the typed text with the number's ToString, so "0123" does not find
        ' flight 123.
        i = 0
        x = 0
        'sets both variables to 0

        While i <= gintlastrecord And x = 0

            'two condition for loop not to search. there is a record for each index
            'when flight number is found x does not equal 0


            If z = gintFlightNum(i).ToString Then
                ' Stopping at the first match means that with duplicate flight numbers only the
                ' first record is shown.
                x = 1
                'TRUE comes back.  flight number was found.  so this ends the loop
                k = i


            End If
            i = i + 1

            'so i will count how many records are searched

        End While

        If x = 0 Then
            ' k = -1 is the not-found marker checked below.
            k = -1
        End If

        'Clear listbox
        lstFlights.Items.Clear()
        If k = -1 Then
            lblMessage.Text = lblMessage.Text & ". Flight number " & z & " not found."
        Else
            Dim y1 As New ListViewItem(gintFlightNum(k).ToString)
            y1.SubItems.Add(gstrDeparture(k).ToString)
            y1.SubItems.Add(gintDepartTime(k) & " " & gstrDepartAorP(k).ToString)
            y1.SubItems.Add(gstrArrival(k).ToString)
            y1.SubItems.Add(gintArrivalTime(k) & " " & gstrArrivalAorP(k).ToString)
            y1.SubItems.Add(gdecFare(k).ToString("C"))
            lstFlights.Items.Add(y1)

        End If

        'with the record number "k" known, display everything else to listbox at k position. 

    End Sub

    Private Sub btnQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuit.Click

        Me.Close()
    End Sub

    Private Sub btnDisplayAllFlightsFrom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplayAllFlightsFrom.Click

        Dim x As String, y As Integer, z As Integer, k As Integer
        'x holds the departing city entered, y is the loop counter, z is set to 1 when a match is found
        'and k holds the record number of the match

        x = InputBox("Please enter departing city", , "Input Departing City")
        'Asks for the departing city
        lblMessage.Text = "Searching for City " & x
        'Shows which city is being searched for

        y = 0
        'This states that our variable is zero.
        z = 0

        ' Unlike the flight number search, this lists every matching record, in a cleared list.
        lstFlights.Items.Clear()
        For y = 0 To gintlastrecord
            If x = gstrDeparture(y).ToString Then
                'True condition for Search

                z = 1
                'a match was found
                k = y
                'assigning
                Dim a As New ListViewItem(gintFlightNum(k).ToString)
                a.SubItems.Add(gstrDeparture(k).ToString)
                a.SubItems.Add(gintDepartTime(k) & " " & gstrDepartAorP(k).ToString)
                a.SubItems.Add(gstrArrival(k).ToString)
                a.SubItems.Add(gintArrivalTime(k) & " " & gstrArrivalAorP(k).ToString)
                a.SubItems.Add(gdecFare(k).ToString("C"))
                lstFlights.Items.Add(a)
                z = 1
            End If
        Next
        y = y + 1


        ' z stays 0 only when no record matched.
        If z = 0 Then
            lblMessage.Text = lblMessage.Text & ". Departing City " & x & " not found."
            'this will display an error message when the item searched in the inputted box is not 
            'within the departure city array
        End If

    End Sub

    Private Sub btnDisplayFlightsTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplayFlightsTo.Click

        Dim x As String, y As Integer, z As Integer, k As Integer
        'x holds the arriving city entered, y is the loop counter, z is set to 1 when a match is found
        'and k holds the record number of the match

        x = InputBox("Please enter arriving city", , "Input Arriving City")
        'Asks for the arriving city
        lblMessage.Text = "Searching for City " & x
        'Shows which city is being searched for

        y = 0
        'This states that our variable is zero.
        z = 0

        lstFlights.Items.Clear()
        For y = 0 To gintlastrecord
            If x = gstrArrival(y).ToString Then
                'True condition for Search

                z = 1
                'a match was found
                k = y
                'assigning
                Dim a As New ListViewItem(gintFlightNum(k).ToString)
                a.SubItems.Add(gstrDeparture(k).ToString)
                a.SubItems.Add(gintDepartTime(k) & " " & gstrDepartAorP(k).ToString)
                a.SubItems.Add(gstrArrival(k).ToString)
                a.SubItems.Add(gintArrivalTime(k) & " " & gstrArrivalAorP(k).ToString)
                a.SubItems.Add(gdecFare(k).ToString("C"))
                lstFlights.Items.Add(a)
                z = 1
            End If
        Next
        y = y + 1


        If z = 0 Then
            lblMessage.Text = lblMessage.Text & ". Arriving City " & x & " not found."
            'this will display an error message when the item searched in the inputted box is not 
            'within the arrival city array
        End If
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Only the list is emptied. The message label keeps its last text.
        lstFlights.Items.Clear()
        'clears everything out of list box
    End Sub

    Private Sub btnSortFlight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSortFlight.Click

        Dim i As Integer, j As Integer

        If Not (radFlight.Checked Or radDeparture.Checked Or radArrival.Checked) Then
            lblMessage.Text = "Please choose Flight Number, Departure City or Arrival City to sort by."
        Else
            'bubble sort: each pass moves the largest remaining record to the end
            For i = 0 To gintlastrecord - 1
                For j = 0 To gintlastrecord - 1 - i
                    If sortsafter(j, j + 1) Then
                        swaprecords(j, j + 1)
                    End If
                Next
            Next

            lblMessage.Text = "Flights sorted."
            displayall()
        End If
    End Sub

    Private Function sortsafter(ByVal a As Integer, ByVal b As Integer) As Boolean
        'True when record a belongs after record b in the order of the checked radio button

        If radFlight.Checked Then
            Return gintFlightNum(a) > gintFlightNum(b)
        ElseIf radDeparture.Checked Then
            Return String.Compare(gstrDeparture(a), gstrDeparture(b)) > 0
        Else
            Return String.Compare(gstrArrival(a), gstrArrival(b)) > 0
        End If
    End Function

    Private Sub swaprecords(ByVal a As Integer, ByVal b As Integer)
        'swaps records a and b in all eight arrays, so every record stays whole

        swap(gintFlightNum, a, b)
        swap(gstrDeparture, a, b)
        swap(gstrArrival, a, b)
        swap(gintDepartTime, a, b)
        swap(gstrDepartAorP, a, b)
        swap(gintArrivalTime, a, b)
        swap(gstrArrivalAorP, a, b)
        swap(gdecFare, a, b)
    End Sub

    Private Sub swap(Of T)(ByVal items() As T, ByVal a As Integer, ByVal b As Integer)

        Dim temp As T = items(a)
        items(a) = items(b)
        items(b) = temp
    End Sub

    Private Sub btnAddFlight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFlight.Click

        Dim prompts() As String = {"flight number", "departing city", "arrival city", "departure time", "AM or PM",
                                   "arrival time", "AM or PM", "fare"}
        Dim x(7) As String, i As Integer
        'x holds the eight answers, in the order of the lines of Flights.txt

        If gintlastrecord = UBound(gintFlightNum) Then
            lblMessage.Text = "The list is full. No flight added."
        Else
            For i = 0 To 7
                x(i) = InputBox("Please enter " & prompts(i), "Add Flight")
            Next

            'flight number, departure time, arrival time and fare must be numbers
            If Not (IsNumeric(x(0)) And IsNumeric(x(3)) And IsNumeric(x(5)) And IsNumeric(x(7))) Then
                lblMessage.Text = "Flight number, times and fare must be numbers. No flight added."
            Else
                gintlastrecord = gintlastrecord + 1
                gintFlightNum(gintlastrecord) = x(0)
                gstrDeparture(gintlastrecord) = x(1)
                gstrArrival(gintlastrecord) = x(2)
                gintDepartTime(gintlastrecord) = x(3)
                gstrDepartAorP(gintlastrecord) = x(4)
                gintArrivalTime(gintlastrecord) = x(5)
                gstrArrivalAorP(gintlastrecord) = x(6)
                gdecFare(gintlastrecord) = x(7)

                lblMessage.Text = "Flight " & x(0) & " added."
                displayall()
            End If
        End If
    End Sub

    Private Sub btnDeleteflight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteflight.Click

        Dim z As String, i As Integer, k As Integer
        'z holds the flight number entered, k the record number of its first match or -1

        z = InputBox("Please enter flight number", , "Input Flight Number")
        lblMessage.Text = "Deleting flight " & z

        k = -1
        For i = gintlastrecord To 0 Step -1
            If z = gintFlightNum(i).ToString Then
                k = i
            End If
        Next

        If k = -1 Then
            lblMessage.Text = lblMessage.Text & ". Flight number " & z & " not found."
        Else
            'moves the record to the end, one place at a time, so the later records move up in order
            For i = k To gintlastrecord - 1
                swaprecords(i, i + 1)
            Next
            gintlastrecord = gintlastrecord - 1

            lblMessage.Text = lblMessage.Text & ". Flight number " & z & " deleted."
            displayall()
        End If
    End Sub
End Class
