Public Class frmNewTests

    ' The tests' own rows, served on the configured port by the SQL Server stand-in in stubs/.
    Shared Sub New()
        Dim dataSource = New SqlConnectionStringBuilder(ConfigurationManager.ConnectionStrings("PelveNia").ConnectionString).DataSource
        ' The files run in this order, so the rows file can use the tables the first one creates.
        SqlServer.Start(CInt(dataSource.Split(","c)(1)), {"DatabasePelveNia.sql", "TestRows.sql"})
    End Sub

    Private Shared Function Find(Of T As Control)(form As frmNew, name As String) As T
        ' Searches nested containers too and takes the first match, so a missing name throws
        ' instead of giving Nothing.
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Function ListOf(form As frmNew, name As String) As String()
        Dim box = Find(Of ComboBox)(form, name)
        ' GetItemText gives each item as the box displays it, so bound rows compare as plain
        ' strings.
        Return box.Items.Cast(Of Object).Select(Function(item) box.GetItemText(item)).ToArray()
    End Function

    Private Shared Function Codes(form As frmNew) As String()
        ' The expected arrays in the tests below follow the order of these names.
        Return {"txtSample1", "txtSample2", "txtComments", "txtHardware", "txtSoftware", "txtUpgrade", "txtElement"}.Select(Function(name) Find(Of TextBox)(form, name).Text).ToArray()
    End Function

    <Fact>
    Public Sub StartShowsTheWindowWithItsButtonImages()
        Using form As New frmNew
            Assert.Equal("New Details", form.Text)
            Assert.NotNull(Find(Of Button)(form, "btnSave").Image)
            Assert.NotNull(Find(Of Button)(form, "btnExit").Image)
        End Using
    End Sub

    <Fact>
    Public Sub ListsHoldEveryRowAsStored()
        Using form As New frmNew
            form.Show()
            ' Duplicates and the stored order are kept, so both Opel rows appear.
            Assert.Equal({"Fiat", "Opel", "Opel", "Fiat"}, ListOf(form, "cmbBrand"))
            Assert.Equal({"Punto", "Astra", "Astra", "Panda"}, ListOf(form, "cmbModel"))
            Assert.Equal({"1.2", "1.6", "1.6", "1.1"}, ListOf(form, "cmbEngine"))
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingARowShowsItsCodes()
        Using form As New frmNew
            form.Show()
            Find(Of ComboBox)(form, "cmbBrand").SelectedIndex = 3
            Assert.Equal("Panda", Find(Of ComboBox)(form, "cmbModel").Text)
            Assert.Equal("1.1", Find(Of ComboBox)(form, "cmbEngine").Text)
            Assert.Equal({"Fiat", "Panda", "fourth", "H4", "S4", "U4", "E4"}, Codes(form))

            Find(Of ComboBox)(form, "cmbEngine").SelectedIndex = 0
            Assert.Equal({"Fiat", "Punto", "first", "H1", "S1", "", "E1"}, Codes(form))

            ' Two rows match Opel, Astra, 1.6: the last one's values stay.
            Find(Of ComboBox)(form, "cmbModel").SelectedIndex = 1
            Assert.Equal({"Opel", "Astra", "third", "H3", "S3", "U3", "E3"}, Codes(form))

            ' A failed lookup shows its error: the timer closes the message box that the choice opens.
            Dim shown = False
            ' The timer is enabled before the choice because the error message box blocks until it
            ' is closed, and its ticks run while that box is open.
            Using sqlconn As New SqlConnection(ConfigurationManager.ConnectionStrings("PelveNia").ConnectionString), closer As New Timer With {.Interval = 100, .Enabled = True}
                AddHandler closer.Tick, Sub()
                                            For Each box In Application.OpenForms.Cast(Of Form).Where(Function(open) open IsNot form).ToArray()
                                                shown = True
                                                box.Close()
                                            Next
                                        End Sub
                sqlconn.Open()
                ' This second connection renames the table in the same SQLite file, so the form's
                ' next lookup fails.
                Call New SqlCommand("ALTER TABLE w_BDM RENAME TO w_BDM_away;", sqlconn).ExecuteNonQuery()
                Try
                    Find(Of ComboBox)(form, "cmbEngine").SelectedIndex = 3
                Finally
                    ' The rename is undone in Finally because the other tests use the same file.
                    Call New SqlCommand("ALTER TABLE w_BDM_away RENAME TO w_BDM;", sqlconn).ExecuteNonQuery()
                End Try
            End Using
            Assert.True(shown)
        End Using
    End Sub

    <Fact>
    Public Sub TypedBrandThatMatchesNothingLeavesTheCodes()
        Using form As New frmNew
            form.Show()
            Find(Of ComboBox)(form, "cmbEngine").SelectedIndex = 3
            Find(Of ComboBox)(form, "cmbBrand").Text = "Skoda"
            ' The handler is called directly with a null sender, so it runs against the typed
            ' brand while the engine choice stays at index 3.
            GetType(frmNew).GetMethod("cmbEngine_SelectedIndexChanged", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, {Nothing, EventArgs.Empty})
            Assert.Equal({"Fiat", "Panda", "fourth", "H4", "S4", "U4", "E4"}, Codes(form))
        End Using
    End Sub

End Class
