' Stand-in for the Rat234 INI library, which no package registry serves: only the members that
' SETedit calls, with the parsing handed on to the ini-parser-netstandard package.
Public Class IniFile
    Private data As IniParser.Model.IniData

    Public Sub New(ByVal filename As String)
        data = New IniParser.FileIniDataParser().ReadFile(filename)
    End Sub

    ''' <summary>
    ''' The group of that name, or Nothing where the file has none.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal name As String) As Group
        Get
            Dim section As IniParser.Model.SectionData = data.Sections.GetSectionData(name)
            If section Is Nothing Then Return Nothing
            Return New Group(section)
        End Get
    End Property

    ''' <summary>
    ''' The groups in the order the file holds them.
    ''' </summary>
    Public ReadOnly Property Groups() As List(Of Group)
        Get
            Dim list As New List(Of Group)
            For Each section As IniParser.Model.SectionData In data.Sections
                list.Add(New Group(section))
            Next
            Return list
        End Get
    End Property

    Public Class Group
        Private keys As IniParser.Model.KeyDataCollection

        Friend Sub New(ByVal section As IniParser.Model.SectionData)
            keys = section.Keys
        End Sub

        Public Function ValueExists(ByVal key As String) As Boolean
            Return keys.ContainsKey(key)
        End Function

        ''' <summary>
        ''' The key and its text, or Nothing where the group has no such key.
        ''' </summary>
        Public Function GetValue(ByVal key As String) As IniParser.Model.KeyData
            Return keys.GetKeyData(key)
        End Function

        Public Function GetValueOrDefault(ByVal key As String, ByVal defaultValue As String) As String
            If ValueExists(key) Then Return keys(key)
            Return defaultValue
        End Function
    End Class
End Class
