''' <summary>
''' Fills a dashboard of six charts when the form loads, each from one grouped COUNT query sent
''' through frmMain.AdminCustom.QueryDB and bound as a DataSet. Three charts cover sales leads and
''' opportunities, and three cover support cases. Each chart routine catches its own exception and
''' hides only its own chart, so one failing query leaves the other charts visible.
''' </summary>
Public Class frmDashboard


    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub



    ''' <summary>
    ''' The six routines share no data and each queries and binds on its own, so their order does
    ''' not change what is shown.
    ''' </summary>
    Private Sub frmDashboard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Sales
        GraphLeadsByCountry()
        GraphOppsByCountry()
        GraphOppsByStatus()

        'Customer Service
        CasesByStatus()
        CasesByProducts()
        CasesByAssignment()
       
       
    End Sub


    Private Sub GraphLeadsByCountry()
        Try
            Dim m_ds As DataSet
            ' Only active, non-deleted leads are counted, one row per country; for example, three
            ' such leads in one country give leads_count 3 for that country.
            m_ds = frmMain.AdminCustom.QueryDB("SELECT COUNT(id) AS leads_count, country FROM leads where isactive=1 and deleted=0 GROUP BY country")
            LeadsByCountry.DataSource = m_ds
            m_ds = Nothing
        Catch ex As Exception
            ' Any exception from the query or the binding hides this chart instead of raising an
            ' error to the user.
            Me.LeadsByCountry.Visible = False
        End Try
    End Sub

    Private Sub GraphOppsByCountry()
        Try
            Dim m_ds As DataSet
            m_ds = frmMain.AdminCustom.QueryDB("SELECT COUNT(id) AS opps_count, country FROM oppertunities where isactive=1 and deleted=0 GROUP BY country")
            OppsByCountry.DataSource = m_ds
            m_ds = Nothing
        Catch ex As Exception
            Me.OppsByCountry.Visible = False
        End Try
    End Sub

    Private Sub GraphOppsByStatus()
        Try
            Dim m_ds As DataSet
            ' The inner join drops opportunities whose statusid has no matching status row, so
            ' they appear under no status.
            m_ds = frmMain.AdminCustom.QueryDB("SELECT COUNT(oppertunities.id) AS opps_count, oppertunities_status.statusname FROM oppertunities INNER JOIN oppertunities_status ON oppertunities.statusid = oppertunities_status.id WHERE (oppertunities.deleted = 0) AND (oppertunities.isactive = 1) GROUP BY oppertunities_status.statusname")
            OppsByStatus.DataSource = m_ds
            m_ds = Nothing
        Catch ex As Exception
            Me.OppsByStatus.Visible = False
        End Try
    End Sub

    Private Sub CasesByStatus()
        Try
            Dim n_ds As DataSet

            ' The inner joins to users and products mean a case with no matching assignee or
            ' product is not counted, even though neither table supplies a column here; cases are
            ' not filtered on isactive.
            n_ds = frmMain.AdminCustom.QueryDB("select COUNT(supportcases.id) as case_count, supportcase_status.statusname FROM ((supportcases INNER JOIN supportcase_status ON supportcases.statusid = supportcase_status.id) INNER JOIN users ON supportcases.assignedto = users.id) INNER JOIN products ON supportcases.productid = products.id where supportcases.deleted=0 group by supportcase_status.statusname")
            CaseByStatus.DataSource = n_ds
            n_ds = Nothing
        Catch ex As Exception
            Me.CaseByStatus.Visible = False
        End Try

    End Sub

    Private Sub CasesByProducts()
        Try
            Dim n_ds As DataSet
            n_ds = frmMain.AdminCustom.QueryDB("SELECT COUNT(supportcases.id) AS cases_count, products.name FROM ((supportcases INNER JOIN supportcase_status ON supportcases.statusid = supportcase_status.id) INNER JOIN users ON supportcases.assignedto = users.id) INNER JOIN products ON supportcases.productid = products.id WHERE supportcases.deleted=0 GROUP BY products.name")
            CasesByProduct.DataSource = n_ds
            n_ds = Nothing
        Catch ex As Exception
            Me.CasesByProduct.Visible = False
        End Try
    End Sub

    Private Sub CasesByAssignment()
        Try
            Dim n_ds As DataSet
            ' Only users is joined, so a case whose product has no match still counts here, unlike
            ' in the two case charts above.
            n_ds = frmMain.AdminCustom.QueryDB("SELECT COUNT(supportcases.id) AS user_count, users.usernames FROM (supportcases INNER JOIN users ON supportcases.assignedto = users.id) WHERE supportcases.deleted = 0 GROUP BY users.usernames")
            CaseByAssignment.DataSource = n_ds
            n_ds = Nothing
        Catch ex As Exception
            Me.CaseByAssignment.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' Same body as cmdClose_Click; neither handler has a Handles clause in this class.
    ''' </summary>
    Private Sub cmdClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
End Class
