''' <summary>
''' Edits one practice plan. On load it either fills the fields from an existing plan or presets the
''' team and season for a new one. Save inserts or updates depending on whether a plan ID is already
''' known. The caller must set Practice_Plan_ID or Season_ID before the form loads, because only the
''' Load handler reads them, and -1 means none was given. Drills picked in a separate selection form
''' come back through its DrillSelected event and are added to the plan text, and Print previews a
''' landscape page built from the current field values.
''' </summary>
Public Class frmPracticePlan
    Dim util As clsUtilityLib
    Dim myutil As clsScoreKeepUtilLib
    Dim plan As clsPracticePlan
    Dim iPlanID As Integer
    Dim iSeasonID As Integer
    Dim season As clsSeasons
    Dim notify As clsNotify
    ''' <summary>
    ''' WithEvents keeps DrillSelected wired to whichever instance this field holds, including the
    ''' new one assigned on each drill-select click.
    ''' </summary>
    Private WithEvents frmDrillSelect As New frmDrillSelect

    Public Sub New()
        InitializeComponent()
        ' -1 is the marker for "new plan" and "no preset season"; these values must be in place
        ' before Load runs.
        iPlanID = -1
        iSeasonID = -1
    End Sub

    Private Sub frmPracticePlan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            util = New clsUtilityLib
            myutil = New clsScoreKeepUtilLib
            plan = New clsPracticePlan
            season = New clsSeasons
            notify = New clsNotify
            ' Teams are filled first so that the SelectedValue assignments below can find a
            ' matching team.
            myutil.FillTeamsComboBox(cbTeams)

            If iPlanID <> -1 Then
                'load plan info into form
                GetPlanInfo()
                cmdDelete.Visible = True
            Else
                'see if season ID is passed and preset the team and season
                If iSeasonID <> -1 Then
                    season.Season_ID = iSeasonID
                    season.GetSeasonForSeasonID()
                    ' Setting the team raises cbTeams_SelectedIndexChanged, which refills the
                    ' season list for that team, so the season can only be selected after this
                    ' line.
                    cbTeams.SelectedValue = season.Team_ID
                    cbSeasons.SelectedValue = season.Season_ID
                End If

                cmdDelete.Visible = False
            End If

        Catch ex As Exception
            Dim errhandler As New clsErrorHandler
            notify.ErrorNotification("Could not load form.", errhandler.InsertError("frmPracticePlan.frmPracticePlan_Load->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub GetPlanInfo()
        Try
            plan.Practice_Plan_ID = iPlanID
            ' Loads the stored plan for iPlanID into plan, which also keeps that ID for later
            ' updates and deletes.
            plan.GetPlanForID()
            season.Season_ID = plan.Season_ID
            season.GetSeasonForSeasonID()
            ' Same team-then-season order as in Load, so the season list already holds this season
            ' when it is selected.
            cbTeams.SelectedValue = season.Team_ID
            cbSeasons.SelectedValue = season.Season_ID
            dtpickPracticeDate.Value = plan.Practice_Date
            txtShortDesc.Text = plan.Short_Description
            rtxtPlan.Text = plan.Plan
            rtxtComments.Text = plan.Comments

        Catch ex As Exception
            ' Prefixes the method name and rethrows, so the Load handler logs it and shows one
            ' message.
            Throw New Exception("frmPracticePlan.GetPlanInfo->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub cbTeams_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbTeams.SelectedIndexChanged
        Try
            myutil.FillSeasonsComboBox(cbSeasons, cbTeams.SelectedValue)
        Catch ex As Exception
            Dim errhandler As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", errhandler.InsertError("frmPracticePlan.cbTeams_SelectedIndexChanged->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            plan.Season_ID = cbSeasons.SelectedValue
            plan.Practice_Date = dtpickPracticeDate.Value
            plan.Short_Description = txtShortDesc.Text
            plan.Plan = rtxtPlan.Text
            plan.Comments = rtxtComments.Text

            ' After the first insert the returned ID is stored both here and in plan, so later
            ' clicks of Save update that record instead of inserting another one.
            If iPlanID = -1 Then
                iPlanID = plan.InsertPlan()
                plan.Practice_Plan_ID = iPlanID
                notify.SuccessNotification("Plan Inserted!", "Success")
            Else
                plan.UpdatePlan()
                notify.SuccessNotification("Plan Updated!", "Success")
            End If

        Catch ex As Exception
            Dim errhandler As New clsErrorHandler
            notify.ErrorNotification("Could not save.", errhandler.InsertError("frmPracticePlan.cmdSave_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Try
            ' Set before the preview opens, because the preview raises PrintPage to draw the page.
            PrintDocument1.DefaultPageSettings.Landscape = True
            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.ShowDialog()

        Catch ex As Exception
            Dim errhandler As New clsErrorHandler
            notify.ErrorNotification("Could not print.", errhandler.InsertError("frmPracticePlan.cmdPrint_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Try
            Dim yPos As Integer
            Dim yDelta As Integer
            yPos = 25
            Dim myFont As New Font("Arial", 8, FontStyle.Regular)

            ' The line height is a Single and becomes an Integer here. With 12 the header is at
            ' 25, the first rule at 49, the description at 61, the second rule at 85 and the plan
            ' text at 97.
            yDelta = myFont.GetHeight(e.Graphics)

            e.Graphics.DrawString("Team: " & cbTeams.Text, myFont, Brushes.Black, 25, yPos)
            e.Graphics.DrawString("Season: " & cbSeasons.Text, myFont, Brushes.Black, 300, yPos)
            e.Graphics.DrawString("Practice Date: " & util.FormatDate(dtpickPracticeDate.Value), myFont, Brushes.Black, 600, yPos)

            yPos = yPos + (yDelta * 2)
            e.Graphics.DrawLine(Pens.Black, 25, yPos, 800, yPos)
            yPos = yPos + (yDelta * 1)

            e.Graphics.DrawString(txtShortDesc.Text, myFont, Brushes.Black, 25, yPos)
            yPos = yPos + (yDelta * 2)
            e.Graphics.DrawLine(Pens.Black, 25, yPos, 800, yPos)
            yPos = yPos + (yDelta * 1)

            ' All plan text is drawn in one call starting at yPos, and line breaks in the text
            ' move it down the page.
            e.Graphics.DrawString(rtxtPlan.Text, myFont, Brushes.Black, 25, yPos)
            myFont.Dispose()

        Catch ex As Exception
            Dim errhandler As New clsErrorHandler
            notify.ErrorNotification("Could not print.", errhandler.InsertError("frmPracticePlan.PrintDocument1_PrintPage->" & ex.Message), "Program Error")
        End Try
    End Sub


    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Try
            If notify.QuestionNotification("Delete this plan?", "Delete?") = True Then
                ' Deletes the record whose ID plan holds, which was set in GetPlanInfo or after an
                ' insert.
                plan.DeletePlan()
                notify.SuccessNotification("Practice Plan Deleted!", "Success")
                ' Disables the buttons so the deleted record is not saved again or printed.
                cmdSave.Enabled = False
                cmdPrint.Enabled = False
                cmdDelete.Enabled = False
            End If
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not delete.", errHandler.InsertError("frmPracticePlan.cmdDelete_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdSelectDrill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectDrill.Click
        Try
            ' A new selection form is opened on each click, and assigning it to the WithEvents
            ' field moves the DrillSelected handler to it.
            frmDrillSelect = New frmDrillSelect
            frmDrillSelect.Show()

        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not open the form.", errHandler.InsertError("frmPracticePlan.cmdSelectDrill_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub DrillSelected(ByVal sDrillName As String, ByVal sSelectedDrill As String) Handles frmDrillSelect.DrillSelected
        Try
            ' Puts a tab before every line of the drill text. For example, "Run" newline "Stop"
            ' becomes tab "Run" newline tab "Stop".
            sSelectedDrill = vbTab & sSelectedDrill.Replace(vbNewLine, vbNewLine & vbTab)
            ' Adds the drill name on its own line, followed by the indented drill text, to the end
            ' of the plan.
            rtxtPlan.Text = rtxtPlan.Text & sDrillName & vbNewLine & sSelectedDrill & vbNewLine

        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not select drill.", errHandler.InsertError("frmPracticePlan.DrillSelected->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Read only in the Load handler, so it has to be set before the form is shown; any value other
    ''' than -1 loads that plan and shows Delete.
    ''' </summary>
    Public Property Practice_Plan_ID() As Integer
        Set(ByVal value As Integer)
            iPlanID = value
        End Set
        Get
            Return iPlanID
        End Get
    End Property

    ''' <summary>
    ''' Used only when no plan ID is set, to preset the team and season for a new plan.
    ''' </summary>
    Public Property Season_ID() As Integer
        Set(ByVal value As Integer)
            iSeasonID = value
        End Set
        Get
            Return iSeasonID
        End Get
    End Property

End Class
