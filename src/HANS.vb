Imports beWISE

''' <summary>
''' Holds 100 REAL readings, Reading00 to Reading99, in a beWISE list, plus a string variable and a
''' counter, all created on load. A change to the KARLtoHANS string starts or stops the 200 ms
''' Increment timer. Each tick overwrites every REAL reading with a random value, then adds one to
''' the Ready counter. Load must run before any tick, because the tick uses the list and the
''' counter.
''' </summary>
Public Class HANS
    Private Create As Functions = New FunctionsClass

    Private WithEvents AllTransmitted As var_INTEGER
    Private AllReadings As obj_LIST
    Private WithEvents KarlSays As var_STRING

    Private Sub HANS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Randomize() : PopulateToolStrip()

        KarlSays = Create.New_var_STRING("KARLtoHANS")
        ' Ready starts at zero and rises only after a full pass has rewritten all readings.
        AllTransmitted = Create.New_var_INTEGER("Ready") : AllTransmitted.Value = 0


        AllReadings = Create.New_obj_LIST("")
        For t = 0 To 99
            ' The "00" format pads the index, so t = 7 gives Reading07 and the names sort in
            ' order.
            AllReadings.Create("Reading" & Format(t, "00"), enum_TYPES.REAL, 0.0)
        Next

    End Sub

    Private Sub KarlSays_Changed() Handles KarlSays.Changed

        Select Case KarlSays.Value
            Case Is = "Start"
                Increment.Enabled = True
                Todo.Text = "All right, I start reporting now - OVER!"

            Case Is = "Stop"
                ' The timer state is checked before it is disabled, so a repeated Stop gets a
                ' different reply.
                If Increment.Enabled = True Then
                    Todo.Text = "OK, I am not reporting anymore - OVER!"
                Else
                    Todo.Text = "It's allright, I said I am NOT reporting anymore!"
                End If
                Increment.Enabled = False


        End Select

    End Sub

    Private Sub Increment_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Increment.Tick

        ' The filter limits FindFirst and FindNext to the Reading entries, and the loop ends when
        ' varIsValid turns false. Rnd() returns a value in [0, 1), so each reading ends up in [0,
        ' 100).
        AllReadings.Filter = "Reading"
        If AllReadings.FindFirst Then
            Do While AllReadings.varIsValid
                If AllReadings.varType = enum_TYPES.REAL Then
                    AllReadings.varValue = Rnd() * 100

                End If
                AllReadings.FindNext()
            Loop

        End If

        AllTransmitted.Value += 1

    End Sub

    Private Sub PopulateToolStrip()
        ToolStripStatusLabel1.Text = "Version " & My.Application.Info.Version.ToString & " "
        ToolStripStatusLabel3.Text = My.Application.Info.Copyright & " " & My.Application.Info.CompanyName & "   "

        ToolStripStatusLabel2.IsLink = True
        ToolStripStatusLabel2.LinkBehavior = LinkBehavior.AlwaysUnderline
        ToolStripStatusLabel2.Tag = "http://www.vendor.example"
        ToolStripStatusLabel2.Text = "Go Landevex"

    End Sub

    Private Sub ToolStripStatusLabel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel2.Click

        Dim HyperLinkLabel As ToolStripLabel = CType(sender, ToolStripLabel)
        ' Opens the address kept in the label's Tag, which PopulateToolStrip sets.
        Call System.Diagnostics.Process.Start("IEXPLORE.EXE", HyperLinkLabel.Tag.ToString)
        HyperLinkLabel.LinkVisited = True

    End Sub

End Class
