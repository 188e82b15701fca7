''' <summary>
''' Declares the contract for user accounts, options, groups and security permissions, including
''' login, user and group maintenance, group membership and per-item permissions. An implementing
''' class must supply every member and declare LibUsersCalled; callers get DataSet objects from list
''' and edit calls and Integer results from write calls.
''' </summary>
Public Interface Users
    Event LibUsersCalled(ByVal message As String)
    ''' <summary>
    ''' Takes a username and password and returns a String, not a DataSet, so the caller interprets
    ''' the text; RequestUserSecurity then takes an Integer user ID.
    ''' </summary>
    Function RequestLogin(ByVal strUsername As String, ByVal strPassword As String) As String
    Function RequestUserSecurity(ByVal intUserID As Integer) As DataSet
    Function ListUsers(ByVal strFilter As String) As DataSet
    Function ListUserNames(ByVal strFilter As String) As DataSet
    ''' <summary>
    ''' Has no intDeleted parameter, while UpdateUser adds one along with intUserID in front; the
    ''' username parameter is strAddUsername here and strUsername there.
    ''' </summary>
    Function AddUser(ByVal strAddUsername As String, ByVal strPassword As String, ByVal intIsActive As Integer, ByVal strFirstName As String, ByVal strLastName As String, ByVal strPhone As String, ByVal strMobile As String, ByVal strEMail As String, ByVal strCompany As String, ByVal strAddress As String, ByVal strNotes As String, ByVal strZIPCode As String, ByVal strState As String) As Integer
    Function UpdateUser(ByVal intUserID As Integer, ByVal strUsername As String, ByVal strPassword As String, ByVal intIsActive As Integer, ByVal strFirstName As String, ByVal strLastName As String, ByVal strPhone As String, ByVal strMobile As String, ByVal strEMail As String, ByVal strCompany As String, ByVal strAddress As String, ByVal strNotes As String, ByVal intDeleted As Integer, ByVal strZIPCode As String, ByVal strState As String) As Integer
    ''' <summary>
    ''' Takes intDeletedBy, which UnDeleteUser does not; both take the user ID and a String list ID.
    ''' </summary>
    Function DeleteUser(ByVal intUserID As Integer, ByVal strUserListID As String, ByVal intDeletedBy As Integer) As Integer
    Function UnDeleteUser(ByVal intUserID As Integer, ByVal strUserListID As String) As Integer
    Function ListUserOptions(ByVal intUserID As Integer) As DataSet
    ''' <summary>
    ''' Spans several continued lines of mostly Integer parameters grouped by area, so one misplaced
    ''' positional argument silently lands in the wrong option; strSkinType is last, and
    ''' UpdateUserOptionsSkin sets that value on its own.
    ''' </summary>
    Function UpdateUserOptions(ByVal intUserID As Integer, ByVal strTempPath As String, ByVal intTempFlush As Integer, ByVal strFirstForm As String, _
        ByVal intOutlookRefresh As Integer, ByVal intOutlookRefreshInterval As Integer, ByVal intSupportRefresh As Integer, ByVal intSupportRefreshInterval As Integer, _
        ByVal intListViewMDI As Integer, ByVal intListViewMAX As Integer, ByVal intEditViewMDI As Integer, ByVal intEditViewMAX As Integer, ByVal intSendMail As Integer, _
        ByVal intACCActive As Integer, ByVal intACCPartner As Integer, ByVal strACCCountry As String, ByVal intACCCatID As Integer, ByVal intCONActive As Integer, _
        ByVal strCALView As String, ByVal intACTPrivate As Integer, ByVal intACTType As Integer, ByVal intTODOPublic As Integer, ByVal intTODOCompleted As Integer, _
        ByVal intLEDActive As Integer, ByVal strLEDCountry As String, ByVal intOPPActive As Integer, ByVal strOPPCountry As String, ByVal intREPPublic As Integer, ByVal strSkinType As String) As Integer
    Function GetUserForEdit(ByVal intUserID As Integer) As DataSet
    ''' <summary>
    ''' Pairs a group ID with a filter, unlike ListUsers, which takes only strFilter.
    ''' </summary>
    Function ListUsersInGroup(ByVal intGroupID As Integer, ByVal strFilter As String) As DataSet
    Function ListUserGroups(ByVal strFilter As String) As DataSet
    Function GetUserGroupForEdit(ByVal intGroupID As Integer) As DataSet
    Function AddUserGroups(ByVal strGroupName As String, ByVal strDescription As String, ByVal intActive As Integer) As Integer
    Function UpdateUserGroup(ByVal intUserGroupID As Integer, ByVal strGroupName As String, ByVal strDescription As String, ByVal intActive As Integer) As Integer
    Function DeleteUserGroup(ByVal intUserGroupID As Integer, ByVal strUserGroupListID As String) As Integer
    Function ListSecurityCategories(ByVal strFilter As String) As DataSet
    Function ListSecurityCategoriesItems(ByVal intCategoryID As Integer, ByVal strFilter As String) As DataSet
    Function ListSecurityCategoriesItemsPermissions(ByVal intCategoryID As Integer, ByVal intGroupID As Integer) As DataSet
    ''' <summary>
    ''' Sets one Integer permission for one group and one item per call.
    ''' </summary>
    Function UpdateUserGroupPermissions(ByVal intGroupID As Integer, ByVal intItemID As Integer, ByVal intPermission As Integer) As Integer
    Function AddUserToGroup(ByVal intUserID As Integer, ByVal intGroupID As Integer) As Integer
    Function DeleteUserFromGroup(ByVal intUserID As Integer, ByVal intGroupID As Integer) As Integer
    ''' <summary>
    ''' Updates only the skin value, avoiding a call to UpdateUserOptions with every option.
    ''' </summary>
    Function UpdateUserOptionsSkin(ByVal intUserID As Integer, ByVal strSkinType As String) As Integer
End Interface
