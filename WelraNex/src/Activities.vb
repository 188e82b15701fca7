''' <summary>
''' Declares the contract for activities and action plans: listing, adding, updating and deleting
''' activities, linking one to the records named by intOppID, intLeadID, intAccountID and
''' intContactID, and managing action plans with their items. GenerateActionPlanItems joins the two
''' halves, taking one plan ID, four ID-list strings and a current-user ID and returning a String.
''' Most reads return DataSet, but ListActivityLinks returns a bare DataTable.
''' </summary>
Public Interface Activities

	Event LibActivitiesCalled(ByVal message As String)

	Function ListActivities(ByVal strFilter As String) As DataSet

	Function ListActivityTypes(ByVal strFilter As String) As DataSet

	''' <summary>
	''' Ends with four intLink…ID arguments on top of intContactID and intCustomerID. UpdateActivity
	''' takes no link arguments, so for an existing activity only LinkActivity and
	''' DeleteActivityLink accept link IDs.
	''' </summary>
	Function AddActivity(ByVal intTypeID As Integer, ByVal intUserID As Integer, ByVal intContactID As Integer, ByVal intCustomerID As Integer, ByVal strReference As String, ByVal strDescription As String, ByVal strDateDue As String, ByVal strTimeDue As String, ByVal intDuration As Integer, ByVal intIsPrivate As Integer, ByVal intCompleted As Integer, ByVal intDeleted As Integer, ByVal intLinkOppID As Integer, ByVal intLinkLeadID As Integer, ByVal intLinkAccountID As Integer, ByVal intLinkContactID As Integer) As Integer

	''' <summary>
	''' LinkActivity and DeleteActivityLink share one signature: the activity ID, then intOppID,
	''' intLeadID, intAccountID and intContactID in that order, all Integers, so a misordered call
	''' still compiles.
	''' </summary>
	Function LinkActivity(ByVal intActivityID As Integer, ByVal intOppID As Integer, ByVal intLeadID As Integer, ByVal intAccountID As Integer, ByVal intContactID As Integer) As Integer

	Function DeleteActivityLink(ByVal intActivityID As Integer, ByVal intOppID As Integer, ByVal intLeadID As Integer, ByVal intAccountID As Integer, ByVal intContactID As Integer) As Integer

	Function UpdateActivity(ByVal intActivityID As Integer, ByVal intTypeID As Integer, ByVal intUserID As Integer, ByVal intContactID As Integer, ByVal intCustomerID As Integer, ByVal strReference As String, ByVal strDescription As String, ByVal strDateDue As String, ByVal strTimeDue As String, ByVal intDuration As Integer, ByVal intIsPrivate As Integer, ByVal intCompleted As Integer, ByVal intDeleted As Integer) As Integer

	''' <summary>
	''' Carries only reference, due date, due time and duration, so a caller that moves an activity
	''' sends five values instead of UpdateActivity's thirteen.
	''' </summary>
	Function UpdateActivityDateTime(ByVal intActivityID As Integer, ByVal strReference As String, ByVal strDateDue As String, ByVal strTimeDue As String, ByVal intDuration As Integer) As Integer

	Function GetActivityForEdit(ByVal intActivityID As Integer) As DataSet

	Function DeleteActivity(ByVal intActivityID As Integer, ByVal strActivityListID As String) As Integer

	''' <summary>
	''' Returns a DataTable, not a DataSet, so callers use it directly without picking a table by
	''' index.
	''' </summary>
	Function ListActivityLinks(ByVal intActivityID As Integer) As DataTable

	Function ListActivityDueDates(ByVal strFilter As String) As DataSet

	''' <summary>
	''' Has no contact, customer, description or completed arguments; intFollowUpActivityID, last in
	''' the list, is the only parameter naming another activity.
	''' </summary>
	Function AddFollowUpActivity(ByVal intTypeID As Integer, ByVal intUserID As Integer, ByVal strReference As String, ByVal strDateDue As String, ByVal strTimeDue As String, ByVal intDuration As Integer, ByVal intIsPrivate As Integer, ByVal intDeleted As Integer, ByVal intFollowUpActivityID As Integer) As Integer

	Function CheckActivitiesDuplicateData(ByVal strReference As String, ByVal strDescription As String) As String

	Function ListActionPlans(ByVal strFilter As String) As DataSet

	''' <summary>
	''' intSkipWeekends and strStartDate belong to the plan; item dates go separately to
	''' AddActionPlanItem as strings.
	''' </summary>
	Function AddActionPlan(ByVal strName As String, ByVal strDescription As String, ByVal intActive As Integer, ByVal intUserID As Integer, ByVal intSkipWeekends As Integer, ByVal strStartDate As String, ByVal intDeleted As Integer) As Integer

	Function UpdateActionPlan(ByVal intActionPlanID As Integer, ByVal strName As String, ByVal strDescription As String, ByVal intActive As Integer, ByVal intUserID As Integer, ByVal intSkipWeekends As Integer, ByVal strStartDate As String, ByVal intDeleted As Integer) As Integer

	Function DeleteActionPlan(ByVal intActionPlanID As Integer, ByVal strActionPlanListID As String) As Integer

	Function GetActionPlanForEdit(ByVal intActionPlanID As Integer) As DataSet

	Function ListActionPlanItems(ByVal intActionPlanID As Integer) As DataSet

	''' <summary>
	''' strTimeDue comes before strDateDue here, the reverse of AddActivity, so argument lists must
	''' not be copied between the two.
	''' </summary>
	Function AddActionPlanItem(ByVal intPlanID As Integer, ByVal intTypeID As Integer, ByVal strReference As String, ByVal strDescription As String, ByVal intAssignedTo As Integer, ByVal strTimeDue As String, ByVal strDateDue As String) As Integer

	Function UpdateActionPlanItem(ByVal intPlanItemID As Integer, ByVal intPlanID As Integer, ByVal intTypeID As Integer, ByVal strReference As String, ByVal strDescription As String, ByVal intAssignedTo As Integer, ByVal strTimeDue As String, ByVal strDateDue As String) As Integer

	Function DeleteActionPlanItem(ByVal intPlanItemID As Integer, ByVal strPlanItemListID As String) As Integer

	Function GetActionPlanItemForEdit(ByVal intPlanItemID As Integer) As DataSet

	''' <summary>
	''' The four list strings are passed in the order accounts, contacts, leads, Opps, while the
	''' link methods above take Opp, lead, account, contact.
	''' </summary>
	Function GenerateActionPlanItems(ByVal intActionPlanID As Integer, ByVal strAccountsListID As String, ByVal strContactsListID As String, ByVal strLeadsListID As String, ByVal strOppsListID As String, ByVal intCurrentUserID As Integer) As String

End Interface
