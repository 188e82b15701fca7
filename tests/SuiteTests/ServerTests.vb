Imports FenneTo

Public Class ServerTests
    <Fact>
    Public Sub CreateDatabaseBuildsTablesAndDefaultData()
        EnsureDatabase()
        Assert.Equal("2.3.0.0", Query("select optionvalue from dboptions where optiondescription='DBVersion'").Rows(0)(0))
        Assert.Equal("097100109105110", Query("select passwords from users where usernames='admin'").Rows(0)(0))
        Assert.True(Query("show tables").Rows.Count >= 60)
    End Sub
End Class
