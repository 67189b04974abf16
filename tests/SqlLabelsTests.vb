Imports System.Data.Odbc

Public Class SqlLabelsTests
    <Fact>
    Public Sub QueriedRowsBecomeLabelsBesideTheListedOnes()
        ' Each run uses a new database file in a new temporary folder, so rows from earlier runs
        ' cannot appear.
        Dim connection As String = "Driver=SQLite3;Database=" & Path.Combine(NewFolder(), "labels.db")
        Using conn As New OdbcConnection(connection)
            conn.Open()
            Using create As New OdbcCommand("CREATE TABLE pages (name TEXT, rank INTEGER)", conn)
                create.ExecuteNonQuery()
            End Using
            ' The NULL name produces no file, while News and Contact become labels alongside Home
            ' from the list.
            For Each name As Object In {"News", "Contact", DBNull.Value}
                Using insert As New OdbcCommand("INSERT INTO pages (name, rank) VALUES (?, ?)", conn)
                    insert.Parameters.AddWithValue("name", name)
                    insert.Parameters.AddWithValue("rank", 1)
                    insert.ExecuteNonQuery()
                End Using
            Next
        End Using
        Using frm = OpenForm()
            frm.txtDataSource.Text = connection
            ' The query returns two columns, but only the name column shows up in the file names.
            frm.txtSQL.Text = "SELECT name, rank FROM pages"
            Assert.Equal({"Contact.gif", "Home.gif", "News.gif"},
                         Directory.GetFiles(CreateImages(frm, "Home")).Select(AddressOf Path.GetFileName).OrderBy(Function(n) n, StringComparer.Ordinal))
        End Using
    End Sub
End Class
