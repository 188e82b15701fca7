''' <summary>
''' Declares the contract for to-do items: listing, adding, full and partial updates, fetching for
''' edit, deleting, listing importance values and checking duplicates. An implementing class must
''' supply every member and declare LibToDoCalled, and callers use DataSet results for reads and
''' Integer results for writes.
''' </summary>
Public Interface ToDo
    Event LibToDoCalled(ByVal message As String)
    Function ListToDo(ByVal strFilter As String) As DataSet
    ''' <summary>
    ''' Due date and due time are separate Strings, as is strDateCompleted, so their formats depend
    ''' on the implementer. UpdateToDo takes the same list with intToDoID in front.
    ''' </summary>
    Function AddToDo(ByVal strSummary As String, ByVal strDescription As String, ByVal intIsPublic As Integer, ByVal intAssignedTo As Integer, ByVal intCreatedBy As Integer, ByVal strDateDue As String, ByVal strTimeDue As String, ByVal intCompleted As Integer, ByVal intImportanceID As Integer, ByVal strDateCompleted As String, ByVal intDeleted As Integer) As Integer
    Function UpdateToDo(ByVal intToDoID As Integer, ByVal strSummary As String, ByVal strDescription As String, ByVal intIsPublic As Integer, ByVal intAssignedTo As Integer, ByVal intCreatedBy As Integer, ByVal strDateDue As String, ByVal strTimeDue As String, ByVal intCompleted As Integer, ByVal intImportanceID As Integer, ByVal strDateCompleted As String, ByVal intDeleted As Integer) As Integer
    ''' <summary>
    ''' Touches only the summary and due date and time, so a caller that changes the schedule does
    ''' not have to resend every other field.
    ''' </summary>
    Function UpdateToDoDateTime(ByVal intToDoID As Integer, ByVal strSummary As String, ByVal strDateDue As String, ByVal strTimeDue As String) As Integer
    Function GetToDoForEdit(ByVal intToDoID As Integer) As DataSet
    Function DeleteToDo(ByVal intToDoID As Integer, ByVal strToDoListID As String) As Integer
    Function ListToDoImportance(ByVal strFilter As String) As DataSet
    Function CheckToDoDuplicateData(ByVal strSummary As String, ByVal strDescription As String) As String
End Interface
