' Stand-in for the reporting library (Stimulsoft.Report), which no registry here serves.
' Only the members that FrmConsulta and FrmConsultarExecucaoOrcamentaria call. A template is
' a plain XML file:
'   <Report>
'     <Variable Name="..."/>                    variables the caller fills
'     <Title>text with {variable}</Title>       heading of the window
'     <Query Database="...">SELECT ... @variable ...</Query>
'   </Report>
' Show runs the query against the named database, with the variables bound as parameters,
' and shows the rows in a window until it is closed.
Imports System.Text.RegularExpressions
Imports System.Xml
Imports MySql.Data.MySqlClient

Namespace Stimulsoft.Report

    Public Class StiConfig
        Public Shared ReadOnly Property Services As New List(Of Object)
    End Class

    Public Class StiReport
        Public ReadOnly Property Dictionary As New Dictionary.StiDictionary
        Private _title As String = ""
        Private _query As String
        Private _database As String

        Public Sub Load(ByVal path As String)
            Dim doc As New XmlDocument
            doc.Load(path.Replace("\", "/"))
            For Each node As XmlElement In doc.DocumentElement.SelectNodes("Variable")
                Dictionary.Variables.Add(New Dictionary.StiVariable(node.GetAttribute("Name")))
            Next
            Dim title As XmlNode = doc.DocumentElement.SelectSingleNode("Title")
            If title IsNot Nothing Then _title = title.InnerText
            Dim query As XmlElement = doc.DocumentElement.SelectSingleNode("Query")
            If query Is Nothing Then Throw New FormatException("O modelo não tem consulta: " & path)
            _query = query.InnerText
            _database = query.GetAttribute("Database")
        End Sub

        ''' <summary>Checks that the query's database is given and each of its parameters is a declared variable.</summary>
        Public Sub Compile()
            ' Here Compile only checks the loaded template; Stimulsoft's Compile instead builds
            ' the report's code into an assembly.
            If _query Is Nothing Then Throw New InvalidOperationException("Nenhum modelo carregado.")
            If FindDatabase() Is Nothing Then Throw New InvalidOperationException("Base de dados não encontrada: " & _database)
            For Each m As Match In Regex.Matches(_query, "[@?](\w+)")
                Dictionary.Variables(m.Groups(1).Value).ToString()
            Next
        End Sub

        Public Sub Show()
            Compile()
            Dim table As New DataTable
            Using conn As New MySqlConnection(FindDatabase().ConnectionString)
                Dim cmd As New MySqlCommand(_query, conn)
                For Each v As Dictionary.StiVariable In Dictionary.Variables
                    If Regex.IsMatch(_query, "[@?]" & v.Name & "\b") Then cmd.Parameters.AddWithValue("@" & v.Name, v.Value)
                Next
                Call New MySqlDataAdapter(cmd).Fill(table)
            End Using
            Dim heading As String = Regex.Replace(_title, "\{(\w+)\}", Function(m) CStr(Dictionary.Variables(m.Groups(1).Value).Value))
            Using viewer As New Form
                viewer.Name = "StiViewer"
                viewer.Text = heading
                viewer.Size = New Drawing.Size(800, 500)
                Dim grid As New DataGridView With {.Name = "Linhas", .Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .DataSource = table}
                viewer.Controls.Add(grid)
                viewer.Controls.Add(New Label With {.Name = "Titulo", .Text = heading, .Dock = DockStyle.Top})
                viewer.ShowDialog()
            End Using
        End Sub

        Private Function FindDatabase() As Dictionary.StiMySqlDatabase
            For Each db As Dictionary.StiMySqlDatabase In Dictionary.Databases
                If db.Name = _database Then Return db
            Next
            Return Nothing
        End Function
    End Class

End Namespace

Namespace Stimulsoft.Report.Dictionary

    Public Class StiDictionary
        Public ReadOnly Property Databases As New List(Of StiMySqlDatabase)
        Public ReadOnly Property Variables As New StiVariablesCollection
    End Class

    Public Class StiVariable
        Public ReadOnly Property Name As String
        Public Property Value As Object = ""
        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class StiVariablesCollection
        Inherits List(Of StiVariable)

        ''' <summary>A variable the template declares; any other name is an error.</summary>
        Default Public Overloads ReadOnly Property Item(ByVal name As String) As StiVariable
            Get
                Dim found As StiVariable = Find(Function(v) v.Name = name)
                If found Is Nothing Then Throw New KeyNotFoundException("Variável não declarada no modelo: " & name)
                Return found
            End Get
        End Property
    End Class

    Public Class StiMySqlDatabase
        Public ReadOnly Property Name As String
        Public ReadOnly Property ConnectionString As String

        Public Sub New()
        End Sub

        ''' <summary>
        ''' The alias and promptUserNameAndPassword arguments are dropped in this stub, whereas
        ''' Stimulsoft's database object keeps both among its properties.
        ''' </summary>
        Public Sub New(ByVal name As String, ByVal [alias] As String, ByVal connectionString As String, ByVal promptUserNameAndPassword As Boolean)
            Me.Name = name
            Me.ConnectionString = connectionString
        End Sub
    End Class

    Public Class StiMySqlAdapterService
    End Class

End Namespace
