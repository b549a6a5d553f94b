Imports MySql.Data.MySqlClient

''' <summary>
''' Fills FrmCadastrarLink's menu list from the menus table and stores a URL on one menu row, using
''' the shared conn connection.
''' </summary>
Public Class dbCadastrarLink

    Public Sub NameMenu()
        Try
            Dim da As New MySqlDataAdapter("SELECT ID, Name FROM menus", conn)
            Dim ds As New DataSet
            da.Fill(ds)
            With FrmCadastrarLink
                ' The list shows Name while SelectedValue yields the row's ID.
                .menuComboBox.DataSource = ds.Tables(0).DefaultView
                .menuComboBox.DisplayMember = "Name"
                .menuComboBox.ValueMember = "ID"
            End With
        Catch ex As Exception
            MessageBox.Show("ERRO: " + ex.Message, "ERRO!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub SaveUrl(_id As String, _name As String, _link As String)
        Try
            Dim cmd As New MySqlCommand("", conn)
            With cmd
                ' Sets Link and clears Controller and Action only where both Name and ID match. If
                ' they disagree, no row changes, yet the success message still shows.
                .CommandText = "UPDATE menus SET Link = ?Link, Controller = NULL, Action = NULL WHERE Name = ?Name And ID = ?ID"
                With .Parameters
                    ' _id arrives as a String and is bound as Int32, so it must be numeric text.
                    .Add("@ID", MySqlDbType.Int32).Value = _id
                    .Add("@Name", MySqlDbType.VarChar).Value = _name
                    .Add("@Link", MySqlDbType.VarChar).Value = _link
                End With
                If conn.State = ConnectionState.Closed Then
                    conn.Open()
                End If
                .ExecuteNonQuery()
            End With
            conn.Close()
            MessageBox.Show("URL adicionada com sucesso!", "URL", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MsgBox("ERRO: " + ex.Message)
        End Try
    End Sub

End Class
