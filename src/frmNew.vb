' Fills the brand, model and engine combo boxes from one query on w_BDM when the form loads. When
' the engine selection changes, it looks up the rows matching all three current selections and
' copies their fields into the text boxes. All three combo boxes share one BindingSource, so they
' stay on the same row together. Each method builds its own connection from the "PelveNia"
' connection string and shows any error in a message box.
Imports System.Data.SqlClient

Public Class frmNew
    Private Sub cmbEngine_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbEngine.SelectedIndexChanged
        'Open Connetion

        Dim ConnStr As String
        ConnStr = ConfigurationManager.ConnectionStrings("PelveNia").ConnectionString

        Dim sqlconn As New SqlConnection(ConnStr)

        'creat a new command

        Dim cmd As New SqlCommand("select * from w_BDM m where m.p_brand = @brand and m.p_model = @model and p_engine = @engine ;", sqlconn)
        ' The displayed text of each combo box is matched exactly, so all three must be set for a
        ' row to be found.
        cmd.Parameters.AddWithValue("@brand", cmbBrand.Text)
        cmd.Parameters.AddWithValue("@model", cmbModel.Text)
        cmd.Parameters.AddWithValue("@engine", cmbEngine.Text)

        'Adapter
        'DataTable

        Try

            Dim da As New SqlDataAdapter()

            da.SelectCommand = cmd

            Dim dt As New DataTable()

            ' Fill opens the closed connection itself and closes it again afterwards.
            da.Fill(dt)

            ' If several rows match, each one overwrites the text boxes, so the last row's values
            ' remain. If no row matches, the text boxes keep their previous values.
            For Each objDataRow As Object In dt.Rows

                'first Textbox
                txtSample1.Text = objDataRow("p_brand").ToString

                'second TextBox
                txtSample2.Text = objDataRow("p_model").ToString

                'comments TextBox
                txtComments.Text = objDataRow("B_comment").ToString

                'hardware TextBox
                txtHardware.Text = objDataRow("B_hard").ToString

                'software TextBox
                txtSoftware.Text = objDataRow("B_soft").ToString

                'upgrade TextBox
                txtUpgrade.Text = objDataRow("B_softupg").ToString

                'element TextBox
                txtElement.Text = objDataRow("B_element").ToString

            Next

        Catch ex As Exception

            MessageBox.Show(ex.Message)

        End Try

    End Sub

    Private Sub frmNew_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call load_combobox()
    End Sub

    Private Sub load_combobox()
        Dim connstr As String
        connstr = ConfigurationManager.ConnectionStrings("PelveNia").ConnectionString

        Dim sqlconn As New SqlConnection(connstr)

        Dim cmd As New SqlCommand("select m.p_brand, m.p_model, m.p_engine from w_BDM m;", sqlconn)

        Try

            Dim da As New SqlDataAdapter()

            da.SelectCommand = cmd

            Dim dt As New DataTable()

            da.Fill(dt)

            ' Because one BindingSource feeds all three combo boxes, choosing an item in any of
            ' them moves the other two to that same row.
            Dim bs As New BindingSource()

            bs.DataSource = dt

            cmbBrand.DataSource = bs 'My combobox for Brand
            cmbBrand.DisplayMember = "p_brand"
            cmbBrand.ValueMember = "p_brand"

            cmbModel.DataSource = bs 'My combobox for Model
            cmbModel.DisplayMember = "p_model"
            cmbModel.ValueMember = "p_model"

            cmbEngine.DataSource = bs 'My combobox for Engine
            cmbEngine.DisplayMember = "p_engine"
            cmbEngine.ValueMember = "p_engine"
        Catch ex As Exception

            MessageBox.Show(ex.Message)

        End Try

    End Sub

End Class
