' The tests share the current directory and the forms of one UI thread: they run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class Form1Tests
    Shared Sub New()
        ' Runs once, before the first test, and makes a new random folder under the temp path the
        ' current directory, so every relative path, Flights.txt included, resolves there and no
        ' earlier run's file is read.
        Environment.CurrentDirectory = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
        ' Each record takes eight lines in this order: flight number, departing city, arrival
        ' city, departure time, its AM or PM, arrival time, its AM or PM, and fare; four records
        ' make 32 lines.
        IO.File.WriteAllLines("Flights.txt", {"300", "Denver", "Boston", "930", "AM", "1145", "AM", "199.99",
                                              "100", "Chicago", "Miami", "115", "PM", "645", "PM", "249.5",
                                              "20", "Denver", "Chicago", "700", "AM", "1010", "AM", "179",
                                              "410", "Atlanta", "Miami", "600", "PM", "1005", "PM", "99.95"})
    End Sub

    ''' <summary>
    ''' The expected row text puts the columns in a different order from the file: number, departing
    ''' city, departure time with its period, arrival city, arrival time, and fare. The fare is
    ''' formatted with "C" under the current culture, so the expectation matches the form on any
    ''' machine culture.
    ''' </summary>
    Private Shared ReadOnly Flight300 As String = "300|Denver|930 AM|Boston|1145 AM|" & 199.99D.ToString("C")
    Private Shared ReadOnly Flight100 As String = "100|Chicago|115 PM|Miami|645 PM|" & 249.5D.ToString("C")
    Private Shared ReadOnly Flight20 As String = "20|Denver|700 AM|Chicago|1010 AM|" & 179D.ToString("C")
    Private Shared ReadOnly Flight410 As String = "410|Atlanta|600 PM|Miami|1005 PM|" & 99.95D.ToString("C")

    ' A new Form1, shown so that Form1_Load reads Flights.txt.
    Private Shared Function Open() As Form1
        Dim form As New Form1
        form.Show()
        Return form
    End Function

    ' Clicks a button of the form; each InputBox it opens is answered with the next answer.
    Private Shared Sub Click(form As Form, button As String, ParamArray answers As String())
        ' Answers are used first in, first out, one for each InputBox in the order the dialogs
        ' appear.
        Dim pending As New Queue(Of String)(answers)
        ' A WinForms Timer ticks on the UI thread. The modal InputBox runs its own message loop,
        ' so ticks still arrive while PerformClick below is blocked inside the button's handler.
        ' Disposal at End Using stops the ticks before the next click or test.
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       For Each dialog As Form In Application.OpenForms
                                           ' Only a visible form other than the one under test
                                           ' counts as a dialog. The DialogResult check skips a
                                           ' dialog whose result is already set while it is
                                           ' closing.
                                           If dialog IsNot form AndAlso dialog.Visible AndAlso dialog.DialogResult = DialogResult.None Then
                                               ' Single fails if the dialog does not hold exactly
                                               ' one TextBox. Dequeue fails if more dialogs open
                                               ' than answers were given.
                                               dialog.Controls.OfType(Of TextBox)().Single().Text = pending.Dequeue()
                                               dialog.AcceptButton.PerformClick()
                                               ' At most one dialog is answered per tick, so the
                                               ' next InputBox is handled on a later tick.
                                               Exit For
                                           End If
                                       Next
                                   End Sub
            timer.Start()
            ' The button is found by its control name. A wrong name returns Nothing and fails
            ' here.
            CType(form.Controls(button), Button).PerformClick()
        End Using
        ' A leftover answer means fewer dialogs opened than the test expected.
        Assert.Empty(pending)
    End Sub

    Private Shared Function Rows(form As Form) As String()
        ' The first SubItem holds the item's own text, so joining all SubItems with "|" rebuilds a
        ' whole row in the same shape as the Flight strings.
        Return CType(form.Controls("lstFlights"), ListView).Items.Cast(Of ListViewItem)().
            Select(Function(row) String.Join("|", row.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(cell) cell.Text))).ToArray()
    End Function

    Private Shared Function Message(form As Form) As String
        Return form.Controls("lblMessage").Text
    End Function

    <Fact>
    Public Sub DisplayFlightsListsEveryFlightInHeaderOrder()
        Using form = Open()
            Click(form, "btndisplay")
            ' The rows keep the order of the records in the file.
            Assert.Equal({Flight300, Flight100, Flight20, Flight410}, Rows(form))
            Assert.Equal("Displaying all flights.", Message(form))
            ' Form1_Load has closed Flights.txt, so it can be opened for writing with no sharing.
            IO.File.Open("Flights.txt", IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None).Close()
        End Using
    End Sub

    <Fact>
    Public Sub SearchFlightNumbersFindsOneFlightOrSaysNotFound()
        Using form = Open()
            Click(form, "btnSearchFlightNumber", "20")
            Assert.Equal({Flight20}, Rows(form))
            ' 999 is in no record, so the list is left empty and the message must report it.
            Click(form, "btnSearchFlightNumber", "999")
            Assert.Empty(Rows(form))
            Assert.Contains("not found", Message(form))
        End Using
    End Sub

    <Fact>
    Public Sub DepartingCitySearchListsOnlyItsFlightsOrSaysNotFound()
        Using form = Open()
            ' The list is filled first, so the expected rows show that the search replaces the
            ' list rather than adding to it.
            Click(form, "btndisplay")
            Click(form, "btnDisplayAllFlightsFrom", "Denver")
            Assert.Equal({Flight300, Flight20}, Rows(form))
            Assert.Equal("Searching for City Denver", Message(form))
            Click(form, "btnDisplayAllFlightsFrom", "Paris")
            Assert.Empty(Rows(form))
            Assert.Contains("not found", Message(form))
        End Using
    End Sub

    <Fact>
    Public Sub ArrivalCitySearchListsOnlyItsFlightsOrSaysNotFound()
        Using form = Open()
            Click(form, "btndisplay")
            Click(form, "btnDisplayFlightsTo", "Miami")
            Assert.Equal({Flight100, Flight410}, Rows(form))
            Assert.Equal("Searching for City Miami", Message(form))
            Click(form, "btnDisplayFlightsTo", "Paris")
            Assert.Empty(Rows(form))
            Assert.Contains("not found", Message(form))
        End Using
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheListAndKeepsTheMessage()
        Using form = Open()
            Click(form, "btndisplay")
            ' Clearing empties the rows, but the label keeps the text set by the display.
            Click(form, "btnClear")
            Assert.Empty(Rows(form))
            Assert.Equal("Displaying all flights.", Message(form))
        End Using
    End Sub

    <Fact>
    Public Sub SortOrdersWholeRecordsByTheCheckedRadioButton()
        Using form = Open()
            Click(form, "btnSortFlight")
            ' Sorting before either radio button is checked only prompts for a choice.
            Assert.StartsWith("Please choose", Message(form))
            Click(form, "btndisplay")
            Assert.Equal({Flight300, Flight100, Flight20, Flight410}, Rows(form))
            CType(form.Controls("radFlight"), RadioButton).Checked = True
            Click(form, "btnSortFlight")
            ' Flight numbers sort as numbers: 20, 100, 300, 410. A text sort would give 100, 20,
            ' 300, 410.
            Assert.Equal({Flight20, Flight100, Flight300, Flight410}, Rows(form))
            CType(form.Controls("radArrival"), RadioButton).Checked = True
            Click(form, "btnSortFlight")
            ' Arrival cities Boston, Chicago, Miami, Miami give 300, 20, then both Miami flights,
            ' with 100 kept before 410.
            Assert.Equal({Flight300, Flight20, Flight100, Flight410}, Rows(form))
        End Using
    End Sub

    <Fact>
    Public Sub AddFlightListsANewFlightAndRejectsAFareThatIsNotANumber()
        Dim flight500 = "500|Austin|815 AM|Denver|1030 AM|" & 120.5D.ToString("C")
        Using form = Open()
            ' The answers follow the field order of the file, and the new row shows them in column
            ' order.
            Click(form, "btnAddFlight", "500", "Austin", "Denver", "815", "AM", "1030", "AM", "120.5")
            Assert.Equal({Flight300, Flight100, Flight20, Flight410, flight500}, Rows(form))
            Click(form, "btnSearchFlightNumber", "500")
            Assert.Equal({flight500}, Rows(form))
            ' "free" is not a number, so the test expects no record.
            Click(form, "btnAddFlight", "600", "Austin", "Denver", "815", "AM", "1030", "AM", "free")
            Assert.Contains("No flight added", Message(form))
            Click(form, "btndisplay")
            ' The count stays at five, so the rejected flight 600 was not stored.
            Assert.Equal(5, Rows(form).Length)
        End Using
    End Sub

    <Fact>
    Public Sub AddFlightAddsNothingWhenTheArraysAreFull()
        Dim folder = Environment.CurrentDirectory
        ' A separate folder inside the class's temp folder holds its own Flights.txt, so the
        ' shared four-record file stays as the other tests expect.
        Environment.CurrentDirectory = IO.Directory.CreateDirectory("full").FullName
        ' One record more than the arrays hold: the form loads the first 51.
        IO.File.WriteAllLines("Flights.txt", Enumerable.Range(1, 52).SelectMany(Function(n) {n.ToString, "Denver", "Boston", "930", "AM", "1145", "AM", "199.99"}))
        Try
            Using form = Open()
                ' No answers are given, so any InputBox opened here would fail on the empty queue.
                ' The add must refuse before asking.
                Click(form, "btnAddFlight")
                Assert.Contains("No flight added", Message(form))
                Click(form, "btndisplay")
                Assert.Equal(51, Rows(form).Length)
            End Using
        Finally
            ' Restoring the folder even when an assertion fails keeps the later tests reading the
            ' shared file.
            Environment.CurrentDirectory = folder
        End Try
    End Sub

    <Fact>
    Public Sub DeleteFlightRemovesItKeepingTheOrderOrSaysNotFound()
        Using form = Open()
            Click(form, "btnDeleteflight", "100")
            ' Removing the middle record leaves the others in their original order.
            Assert.Equal({Flight300, Flight20, Flight410}, Rows(form))
            Click(form, "btnDeleteflight", "999")
            Assert.Contains("not found", Message(form))
            Click(form, "btndisplay")
            Assert.Equal({Flight300, Flight20, Flight410}, Rows(form))
        End Using
    End Sub

    <Fact>
    Public Sub QuitClosesTheForm()
        ' No Using block here, because Quit is expected to close the shown form, and closing a
        ' shown non-modal form disposes it.
        Dim form = Open()
        Click(form, "btnQuit")
        Assert.True(form.IsDisposed)
    End Sub
End Class
