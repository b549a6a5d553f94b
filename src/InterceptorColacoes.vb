Imports MySql.Data.MySqlClient

''' <summary>
''' MariaDB 10.10 and later list collations with no id (uca1400_*) and name the 3-byte UTF-8
''' character set utf8mb3; MySql.Data reads every id while it opens a connection and knows no
''' utf8mb3, so it cannot connect. Named in the connection strings (Opcao), this answers the
''' connector's own SHOW COLLATION with the collations that have an id, utf8mb3 named utf8.
''' </summary>
Public Class InterceptorColacoes
    Inherits BaseCommandInterceptor

    Public Const Opcao As String = ";commandinterceptors=AdministrativoWeb.InterceptorColacoes,AdministrativoWeb"

    Public Overrides Function ExecuteReader(ByVal sql As String, ByVal behavior As CommandBehavior, ByRef returnValue As MySqlDataReader) As Boolean
        If sql <> "SHOW COLLATION" Then Return False
        returnValue = New MySqlCommand("SELECT COLLATION_NAME AS `Collation`, REPLACE(CHARACTER_SET_NAME, 'utf8mb3', 'utf8') AS `Charset`, ID AS `Id` " &
                                       "FROM information_schema.COLLATIONS WHERE ID IS NOT NULL", ActiveConnection).ExecuteReader(behavior)
        Return True
    End Function
End Class
