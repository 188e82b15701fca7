''' <summary>
''' Declares the contract a sales library must meet for leads and opportunities: listing, adding,
''' updating, deleting, deactivating, previewing, linking to accounts and contacts, promoting, and
''' duplicate checks. Callers hold an object typed as Sales and go through these members, so any
''' class that Implements Sales must supply every member with a matching parameter list and declare
''' LibSalesCalled. Read calls return DataSet objects, write calls return an Integer, and promotion,
''' duplicate-check and ID-search calls return a String.
''' </summary>
Public Interface Sales
    ''' <summary>
    ''' An implementing class must declare this event with an Implements clause. A client holding
    ''' the object in a WithEvents variable typed as Sales can handle it, and the message string is
    ''' its only payload.
    ''' </summary>
    Event LibSalesCalled(ByVal message As String)
    Function ListLeads(ByVal strFilter As String, ByVal intLeadFolderID As Integer) As DataSet
    ''' <summary>
    ''' The list is long and mostly same-typed, so a positional call can swap two values without a
    ''' compile error; named arguments such as strEMail:= guard against that. Dates, including
    ''' strstdate, travel as String, so their format is whatever caller and implementer agree on.
    ''' intLinkOppID appears here but not in UpdateLead.
    ''' </summary>
    Function AddLead(ByVal intAssignedTo As Integer, ByVal strName As String, ByVal strAddress As String, ByVal strCountry As String, ByVal strPhone As String, ByVal strFax As String, ByVal strMobile As String, ByVal strContactName As String, ByVal strEMail As String, ByVal strRequirments As String, ByVal strNotes As String, ByVal intActive As Integer, ByVal intWon As Integer, ByVal intLost As Integer, ByVal intSusp As Integer, ByVal strstdate As String, ByVal strstreason As String, ByVal intCreatedBy As Integer, ByVal intDeleted As Integer, ByVal intLinkOppID As Integer, ByVal strzipcode As String, ByVal strState As String) As Integer
    ''' <summary>
    ''' Mirrors AddLead with intLeadID in front and without intLinkOppID. Adding, removing or
    ''' reordering a parameter breaks every implementing class and every positional caller at once.
    ''' </summary>
    Function UpdateLead(ByVal intLeadID As Integer, ByVal intAssignedTo As Integer, ByVal strName As String, ByVal strAddress As String, ByVal strCountry As String, ByVal strPhone As String, ByVal strFax As String, ByVal strMobile As String, ByVal strContactName As String, ByVal strEMail As String, ByVal strRequirments As String, ByVal strNotes As String, ByVal intActive As Integer, ByVal intWon As Integer, ByVal intLost As Integer, ByVal intSusp As Integer, ByVal strstdate As String, ByVal strstreason As String, ByVal intCreatedBy As Integer, ByVal intDeleted As Integer, ByVal strzipcode As String, ByVal strState As String) As Integer
    ''' <summary>
    ''' DeactivateLead has the identical signature, an Integer ID plus a String list ID, so calling
    ''' the wrong one of the pair still compiles.
    ''' </summary>
    Function DeleteLead(ByVal intLeadID As Integer, ByVal strLeadListID As String) As Integer
    Function DeactivateLead(ByVal intLeadID As Integer, ByVal strLeadListID As String) As Integer
    Function GetLeadPreview(ByVal intLeadID As Integer) As DataSet
    Function GetLeadForEdit(ByVal intLeadID As Integer) As DataSet
    Function ListActivitiesForLead(ByVal intLeadID As Integer) As DataSet
    Function ListLeadsFolders(ByVal intUserID As Integer) As DataSet
    ''' <summary>
    ''' Returns a String rather than rows, while ListLeads takes a folder ID alongside strFilter.
    ''' </summary>
    Function GetLeadsFolderQuery(ByVal intLeadsFolderID As Integer) As String
    Function PromoteLeadToOpp(ByVal intLeadID As Integer, ByVal strLeadName As String, ByVal intAssignedTo As Integer) As String
    Function ListContactsForLead(ByVal intLeadID As Integer) As DataSet
    ''' <summary>
    ''' LinkLead and DeleteLeadLink take the same three Integer IDs in the same order, lead,
    ''' account, contact; a transposed account and contact ID is not caught by the compiler.
    ''' </summary>
    Function LinkLead(ByVal intLeadID As Integer, ByVal intAccountID As Integer, ByVal intContactID As Integer) As Integer
    Function DeleteLeadLink(ByVal intLeadID As Integer, ByVal intAccountID As Integer, ByVal intContactID As Integer) As Integer
    ''' <summary>
    ''' Takes seven String fields that match fields of AddLead, with strReq in place of
    ''' strRequirments, and returns a String. CheckOppsDuplicateData has the same signature.
    ''' </summary>
    Function CheckLeadsDuplicateData(ByVal strName As String, ByVal strEMail As String, ByVal strPhone As String, ByVal strFax As String, ByVal strMobile As String, ByVal strReq As String, ByVal strContactName As String) As String
    ''' <summary>
    ''' Takes only an e-mail and returns a String, although lead IDs elsewhere in this interface are
    ''' Integer, so a caller must convert the result before passing it on.
    ''' </summary>
    Function SearchForLeadID(ByVal strEMail As String) As String

    Function ListOpps(ByVal strFilter As String, ByVal intOppFolderID As Integer) As DataSet
    ''' <summary>
    ''' Extends the lead field set with qualification, status, close percentage, ranking, value,
    ''' currency and close-date parameters, then three link IDs for lead, contact and account.
    ''' strValue and strCloseDate are Strings, so number and date formats rest on agreement between
    ''' caller and implementer.
    ''' </summary>
    Function AddOpp(ByVal intAssignedTo As Integer, ByVal strName As String, ByVal strAddress As String, ByVal strCountry As String, ByVal strPhone As String, ByVal strFax As String, ByVal strMobile As String, ByVal strContactName As String, ByVal strEMail As String, ByVal strRequirments As String, ByVal strNotes As String, ByVal intActive As Integer, ByVal intWon As Integer, ByVal intLost As Integer, ByVal intSusp As Integer, ByVal strstdate As String, ByVal strstreason As String, ByVal intCreatedBy As Integer, ByVal intQualifiedBy As Integer, ByVal intQualified As Integer, ByVal intStatusID As Integer, ByVal intPercOfClose As Integer, ByVal intRanking As Integer, ByVal strValue As String, ByVal strCurrency As String, ByVal strCloseDate As String, ByVal intDeleted As Integer, ByVal intLinkLeadID As Integer, ByVal intLinkContactID As Integer, ByVal intLinkAccountID As Integer, ByVal strzipcode As String, ByVal strState As String) As Integer
    ''' <summary>
    ''' Drops the three link IDs of AddOpp, adds intOppID in front, and inserts strCustomFieldsQuery
    ''' between intDeleted and strzipcode, so a positional caller must fill that slot before the
    ''' address fields.
    ''' </summary>
    Function UpdateOpp(ByVal intOppID As Integer, ByVal intAssignedTo As Integer, ByVal strName As String, ByVal strAddress As String, ByVal strCountry As String, ByVal strPhone As String, ByVal strFax As String, ByVal strMobile As String, ByVal strContactName As String, ByVal strEMail As String, ByVal strRequirments As String, ByVal strNotes As String, ByVal intActive As Integer, ByVal intWon As Integer, ByVal intLost As Integer, ByVal intSusp As Integer, ByVal strstdate As String, ByVal strstreason As String, ByVal intCreatedBy As Integer, ByVal intQualifiedBy As Integer, ByVal intQualified As Integer, ByVal intStatusID As Integer, ByVal intPercOfClose As Integer, ByVal intRanking As Integer, ByVal strValue As String, ByVal strCurrency As String, ByVal strCloseDate As String, ByVal intDeleted As Integer, ByVal strCustomFieldsQuery As String, ByVal strzipcode As String, ByVal strState As String) As Integer
    Function DeleteOpp(ByVal intOppID As Integer, ByVal strOppListID As String) As Integer
    Function DeactivateOpp(ByVal intOppID As Integer, ByVal strOppListID As String) As Integer
    Function GetOppPreview(ByVal intOppID As Integer) As DataSet
    Function GetOppForEdit(ByVal intOppID As Integer) As DataSet
    Function ListOppStatus(ByVal strFilter As String) As DataSet
    Function ListActivitiesForOpp(ByVal intOppID As Integer) As DataSet
    ''' <summary>
    ''' LinkOpportunity and DeleteOpportunityLink share four Integer IDs in the order opportunity,
    ''' lead, account, contact.
    ''' </summary>
    Function LinkOpportunity(ByVal intOppID As Integer, ByVal intLeadID As Integer, ByVal intAccountID As Integer, ByVal intContactID As Integer) As Integer
    Function DeleteOpportunityLink(ByVal intOppID As Integer, ByVal intLeadID As Integer, ByVal intAccountID As Integer, ByVal intContactID As Integer) As Integer
    Function ListContactsForOpp(ByVal intOppID As Integer) As DataSet
    Function ListLeadsForOpp(ByVal intOppID As Integer) As DataSet
    Function ListOppsFolders(ByVal intUserID As Integer) As DataSet
    Function GetOppsFolderQuery(ByVal intOppsFolderID As Integer) As String
    ''' <summary>
    ''' Besides the ID and name, takes the opportunity's won, lost and susp values, reason, status,
    ''' close date and active flag, all positional, and returns a String.
    ''' </summary>
    Function PromoteOppToAcc(ByVal intOppID As Integer, ByVal strOppName As String, ByVal intUserID As Integer, ByVal intOppWon As Integer, ByVal intOppLost As Integer, ByVal intOppSusp As Integer, ByVal strOppReason As String, ByVal intOppStatusID As Integer, ByVal strOppCloseDate As String, ByVal intOppActive As Integer) As String
    ''' <summary>
    ''' Carries no ID; the whole text arrives in strUpdateQuery.
    ''' </summary>
    Function UpdateOppCustomFields(ByVal strUpdateQuery As String) As Integer
    ''' <summary>
    ''' The five contact IDs come positionally as Pri, Eco, Tech, User, Coa after the lead,
    ''' opportunity and account IDs; DeleteKeyContactLinks uses the same order, and since every
    ''' parameter is Integer a misplaced argument compiles.
    ''' </summary>
    Function LinkKeyContacts(ByVal intLeadID As Integer, ByVal intOppID As Integer, ByVal intAccountID As Integer, ByVal intPriContactID As Integer, ByVal intEcoContactID As Integer, ByVal intTechContactID As Integer, ByVal intUserContactID As Integer, ByVal intCoaContactID As Integer) As Integer
    Function DeleteKeyContactLinks(ByVal intLeadID As Integer, ByVal intOppID As Integer, ByVal intAccountID As Integer, ByVal intPriContactID As Integer, ByVal intEcoContactID As Integer, ByVal intTechContactID As Integer, ByVal intUserContactID As Integer, ByVal intCoaContactID As Integer) As Integer
    Function CheckOppsDuplicateData(ByVal strName As String, ByVal strEMail As String, ByVal strPhone As String, ByVal strFax As String, ByVal strMobile As String, ByVal strReq As String, ByVal strContactName As String) As String
    Function SearchForOppID(ByVal strEMail As String) As String
End Interface
