<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btndisplay = New System.Windows.Forms.Button()
        Me.lstFlights = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.btnSearchFlightNumber = New System.Windows.Forms.Button()
        Me.btnDisplayAllFlightsFrom = New System.Windows.Forms.Button()
        Me.btnSortFlight = New System.Windows.Forms.Button()
        Me.btnAddFlight = New System.Windows.Forms.Button()
        Me.btnDeleteflight = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnQuit = New System.Windows.Forms.Button()
        Me.radFlight = New System.Windows.Forms.RadioButton()
        Me.radDeparture = New System.Windows.Forms.RadioButton()
        Me.radArrival = New System.Windows.Forms.RadioButton()
        Me.btnDisplayFlightsTo = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btndisplay
        '
        Me.btndisplay.Location = New System.Drawing.Point(12, 41)
        Me.btndisplay.Name = "btndisplay"
        Me.btndisplay.Size = New System.Drawing.Size(125, 53)
        Me.btndisplay.TabIndex = 0
        Me.btndisplay.Text = "Display Flights"
        Me.btndisplay.UseVisualStyleBackColor = True
        '
        'lstFlights
        '
        Me.lstFlights.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.lstFlights.Location = New System.Drawing.Point(164, 62)
        Me.lstFlights.Name = "lstFlights"
        Me.lstFlights.Size = New System.Drawing.Size(453, 349)
        Me.lstFlights.TabIndex = 2
        Me.lstFlights.UseCompatibleStateImageBehavior = False
        Me.lstFlights.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Flight #"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Departing City"
        Me.ColumnHeader2.Width = 89
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Departure Time"
        Me.ColumnHeader3.Width = 85
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Arrival City"
        Me.ColumnHeader4.Width = 75
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Arrival Time"
        Me.ColumnHeader5.Width = 81
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Fare"
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Location = New System.Drawing.Point(164, 13)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(39, 13)
        Me.lblMessage.TabIndex = 3
        Me.lblMessage.Text = "Label1"
        '
        'btnSearchFlightNumber
        '
        Me.btnSearchFlightNumber.Location = New System.Drawing.Point(12, 100)
        Me.btnSearchFlightNumber.Name = "btnSearchFlightNumber"
        Me.btnSearchFlightNumber.Size = New System.Drawing.Size(125, 53)
        Me.btnSearchFlightNumber.TabIndex = 4
        Me.btnSearchFlightNumber.Text = "Search Flight Numbers"
        Me.btnSearchFlightNumber.UseVisualStyleBackColor = True
        '
        'btnDisplayAllFlightsFrom
        '
        Me.btnDisplayAllFlightsFrom.Location = New System.Drawing.Point(12, 159)
        Me.btnDisplayAllFlightsFrom.Name = "btnDisplayAllFlightsFrom"
        Me.btnDisplayAllFlightsFrom.Size = New System.Drawing.Size(125, 53)
        Me.btnDisplayAllFlightsFrom.TabIndex = 5
        Me.btnDisplayAllFlightsFrom.Text = "Display All Flights From Departing City"
        Me.btnDisplayAllFlightsFrom.UseVisualStyleBackColor = True
        '
        'btnSortFlight
        '
        Me.btnSortFlight.Location = New System.Drawing.Point(12, 358)
        Me.btnSortFlight.Name = "btnSortFlight"
        Me.btnSortFlight.Size = New System.Drawing.Size(125, 23)
        Me.btnSortFlight.TabIndex = 6
        Me.btnSortFlight.Text = "Sort"
        Me.btnSortFlight.UseVisualStyleBackColor = True
        '
        'btnAddFlight
        '
        Me.btnAddFlight.Location = New System.Drawing.Point(12, 387)
        Me.btnAddFlight.Name = "btnAddFlight"
        Me.btnAddFlight.Size = New System.Drawing.Size(125, 21)
        Me.btnAddFlight.TabIndex = 8
        Me.btnAddFlight.Text = "Add Flight"
        Me.btnAddFlight.UseVisualStyleBackColor = True
        '
        'btnDeleteflight
        '
        Me.btnDeleteflight.Location = New System.Drawing.Point(13, 414)
        Me.btnDeleteflight.Name = "btnDeleteflight"
        Me.btnDeleteflight.Size = New System.Drawing.Size(125, 21)
        Me.btnDeleteflight.TabIndex = 9
        Me.btnDeleteflight.Text = "Delete Flight"
        Me.btnDeleteflight.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(180, 417)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(125, 21)
        Me.btnClear.TabIndex = 10
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnQuit
        '
        Me.btnQuit.Location = New System.Drawing.Point(401, 417)
        Me.btnQuit.Name = "btnQuit"
        Me.btnQuit.Size = New System.Drawing.Size(125, 21)
        Me.btnQuit.TabIndex = 11
        Me.btnQuit.Text = "Quit"
        Me.btnQuit.UseVisualStyleBackColor = True
        '
        'radFlight
        '
        Me.radFlight.AutoSize = True
        Me.radFlight.Location = New System.Drawing.Point(22, 285)
        Me.radFlight.Name = "radFlight"
        Me.radFlight.Size = New System.Drawing.Size(90, 17)
        Me.radFlight.TabIndex = 12
        Me.radFlight.TabStop = True
        Me.radFlight.Text = "Flight Number"
        Me.radFlight.UseVisualStyleBackColor = True
        '
        'radDeparture
        '
        Me.radDeparture.AutoSize = True
        Me.radDeparture.Location = New System.Drawing.Point(22, 308)
        Me.radDeparture.Name = "radDeparture"
        Me.radDeparture.Size = New System.Drawing.Size(92, 17)
        Me.radDeparture.TabIndex = 13
        Me.radDeparture.TabStop = True
        Me.radDeparture.Text = "Departure City"
        Me.radDeparture.UseVisualStyleBackColor = True
        '
        'radArrival
        '
        Me.radArrival.AutoSize = True
        Me.radArrival.Location = New System.Drawing.Point(23, 331)
        Me.radArrival.Name = "radArrival"
        Me.radArrival.Size = New System.Drawing.Size(74, 17)
        Me.radArrival.TabIndex = 14
        Me.radArrival.TabStop = True
        Me.radArrival.Text = "Arrival City"
        Me.radArrival.UseVisualStyleBackColor = True
        '
        'btnDisplayFlightsTo
        '
        Me.btnDisplayFlightsTo.Location = New System.Drawing.Point(13, 218)
        Me.btnDisplayFlightsTo.Name = "btnDisplayFlightsTo"
        Me.btnDisplayFlightsTo.Size = New System.Drawing.Size(125, 53)
        Me.btnDisplayFlightsTo.TabIndex = 15
        Me.btnDisplayFlightsTo.Text = "Display All Flights To ArrivalCity"
        Me.btnDisplayFlightsTo.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(631, 449)
        Me.Controls.Add(Me.btnDisplayFlightsTo)
        Me.Controls.Add(Me.radArrival)
        Me.Controls.Add(Me.radDeparture)
        Me.Controls.Add(Me.radFlight)
        Me.Controls.Add(Me.btnQuit)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnDeleteflight)
        Me.Controls.Add(Me.btnAddFlight)
        Me.Controls.Add(Me.btnSortFlight)
        Me.Controls.Add(Me.btnDisplayAllFlightsFrom)
        Me.Controls.Add(Me.btnSearchFlightNumber)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lstFlights)
        Me.Controls.Add(Me.btndisplay)
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btndisplay As System.Windows.Forms.Button
    Friend WithEvents lstFlights As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents btnSearchFlightNumber As System.Windows.Forms.Button
    Friend WithEvents btnDisplayAllFlightsFrom As System.Windows.Forms.Button
    Friend WithEvents btnSortFlight As System.Windows.Forms.Button
    Friend WithEvents btnAddFlight As System.Windows.Forms.Button
    Friend WithEvents btnDeleteflight As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnQuit As System.Windows.Forms.Button
    Friend WithEvents radFlight As System.Windows.Forms.RadioButton
    Friend WithEvents radDeparture As System.Windows.Forms.RadioButton
    Friend WithEvents radArrival As System.Windows.Forms.RadioButton
    Friend WithEvents btnDisplayFlightsTo As System.Windows.Forms.Button

End Class
