' Stand-in for the SOAP service's database: plain XML files (DataContractSerializer of the program's DTOs).
' Shipped beside the server in its data folder: users.xml (the users with their password, settings and devices),
' the shared lists (ArrayOfMse<...>Dto.xml: games, supported devices, keyboard layouts) and per game (BF1, BF3,
' BF4, CSGO, PUBG) its classes and weapons and what a new user starts with (profiles, loadouts, key bindings,
' options, sub-macros). What a user saves goes to store\<user name>\<type>.xml and wins over the
' shipped data from then on.
Namespace MseServer

    Friend Class DataStore

        Private ReadOnly _folder As String
        ' item type an update sends -> type the matching get answers (the same type, or its ArrayOf.. list)
        Private ReadOnly _storedTypes As Dictionary(Of Type, Type)

        Public Sub New(folder As String, storedTypes As Dictionary(Of Type, Type))
            _folder = folder
            _storedTypes = storedTypes
        End Sub

        ''' <summary>The user with the user name or e-mail of sent, as last saved; Nothing if unknown.</summary>
        Public Function FindUser(sent As mseUserDto) As mseUserDto
            For Each user As mseUserDto In Read(GetType(List(Of mseUserDto)), Path.Combine(_folder, "users.xml"))
                If String.Equals(user.UserName, sent.UserName, StringComparison.OrdinalIgnoreCase) OrElse
                   String.Equals(user.Email, sent.Email, StringComparison.OrdinalIgnoreCase) Then
                    Return If(Read(GetType(mseUserDto), StorePath(user, GetType(mseUserDto))), user)
                End If
            Next
            Return Nothing
        End Function

        Public Sub SaveUser(user As mseUserDto)
            Write(user, GetType(mseUserDto), StorePath(user, GetType(mseUserDto)))
        End Sub

        ''' <summary>A list every user gets the same (games, supported devices, keyboard layouts).</summary>
        Public Function ReadShared(type As Type) As Object
            Return Read(type, Path.Combine(_folder, type.Name & ".xml"))
        End Function

        ''' <summary>The key rows of one keyboard layout (UK, US) for the on-screen keyboard.</summary>
        Public Function ReadKeyboardLayout(layout As String) As ArrayOfMseKeyboardLayoutDto
            Dim rows As ArrayOfMseKeyboardLayoutDto = ReadShared(GetType(ArrayOfMseKeyboardLayoutDto))
            rows.RemoveAll(Function(row) row.KeyBoard_Layout <> layout)
            Return rows
        End Function

        ''' <summary>What the user saved, else the game's starting data. A new user's loadouts are the game's
        ''' starting loadouts (data\<game>\ArrayOfMse<game>MacroDto.xml) once for each of the user's profiles,
        ''' on the weapons of the profile's class: each class has three weapons in the weapons list, in class
        ''' order, and a starting loadout's Primary_Id (1 or 2) names one of its class's.</summary>
        Public Function ReadGameData(user As mseUserDto, game As String, type As Type) As Object
            Dim stored As Object = Read(type, StorePath(user, type))
            If stored IsNot Nothing Then Return stored
            If type.Name <> "ArrayOfMse" & game & "MacroDto" Then Return ReadStarting(game, type)

            Dim loadouts As IList = Activator.CreateInstance(type)
            For Each profile As Object In ReadGameData(user, game, WebService.ContractType("ArrayOfMse" & game & "ProfileDto"))
                For Each loadout As Object In ReadStarting(game, type)
                    loadout.Id = profile.Id * 10 + loadout.Id
                    loadout.IdProfile = profile.Id
                    loadout.Primary_Id += (profile.Class_Id - 1) * 3
                    loadouts.Add(loadout)
                Next
            Next
            Return loadouts
        End Function

        ''' <summary>Stores a single DTO as it is; a list item replaces the item with its Id in the user's list.</summary>
        Public Sub SaveGameData(user As mseUserDto, game As String, value As Object)
            Dim type As Type = _storedTypes(value.GetType())
            If type IsNot value.GetType() Then
                Dim list As IList = ReadGameData(user, game, type)
                Dim old As Object = list.Cast(Of Object).FirstOrDefault(Function(item) item.Id = value.Id)
                If old Is Nothing Then list.Add(value) Else list(list.IndexOf(old)) = value
                value = list
            End If
            Write(value, type, StorePath(user, type))
        End Sub

        Private Function ReadStarting(game As String, type As Type) As Object
            Return Read(type, Path.Combine(_folder, game, type.Name & ".xml"))
        End Function

        Private Function StorePath(user As mseUserDto, type As Type) As String
            Return Path.Combine(_folder, "store", user.UserName, type.Name & ".xml")
        End Function

        Private Shared Function Read(type As Type, file As String) As Object
            If Not IO.File.Exists(file) Then Return Nothing
            Using stream As Stream = IO.File.OpenRead(file)
                Return New DataContractSerializer(type).ReadObject(stream)
            End Using
        End Function

        Private Shared Sub Write(value As Object, type As Type, file As String)
            Directory.CreateDirectory(Path.GetDirectoryName(file))
            Using writer As Xml.XmlWriter = Xml.XmlWriter.Create(file, New Xml.XmlWriterSettings With {.Indent = True})
                Dim serializer As New DataContractSerializer(type)
                serializer.WriteObject(writer, value)
            End Using
        End Sub

    End Class

End Namespace
