' Stand-in for the program's SOAP web service (the server behind DORMELIO.MseService.WebServiceSoapClient).
' It takes every SOAP call to the contract WebServiceSoap (namespace http://tempuri.org/), reads it with the
' program's own <op>Request message class and answers with its <op>Response class, for the operations the
' program calls and no other. Users, settings and game data come from DataStore.

Namespace MseServer

    <ServiceContract(Name:="WebServiceSoap", [Namespace]:=WebService.Tempuri)>
    Public Interface IWebServiceSoap
        <OperationContract(Action:="*", ReplyAction:="*")>
        Function Answer(request As Message) As Message
    End Interface

    <ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single)>
    Public Class WebService
        Implements IWebServiceSoap

        Public Const Tempuri As String = "http://tempuri.org/"

        ' The operations the program calls (Login, the start of the main window, the pages and the Live windows).
        Private Shared ReadOnly Operations As New HashSet(Of String)((
            "Login Logout getMseGames getMseSupportedKeyboards getMseSupportedMice getMseSupportedPads " &
            "getMseSupportedControllers getMseKeyboardLayout UpdateKeyboard UpdateMouse UpdatePad UpdateController " &
            "UpdateOptions_main UpdateOptions_display UpdateOptions_live UpdateOptions_skins UpdatePassword UpdateLiveGame " &
            "getmseBF1Class getmseBF1Weapon getmseBF1Profile getmseBF1Macro getmseBF1KeyBinding getmseBF1UserOption " &
            "getmseBF1ReviveMacro getmseBF1AutoSpotMacro getmseBF1TurnMacro UpdatemseBF1Profile UpdatemseBF1Macro " &
            "UpdatemseBF1KeyBinding UpdatemseBF1UserOption UpdatemseBF1ReviveMacro UpdatemseBF1AutoSpotMacro " &
            "UpdatemseBF1TurnMacro LiveUpdatemseBF1UserOption LiveUpdatemseBF1ReviveMacro " &
            "LiveUpdatemseBF1AutoSpotMacro LiveUpdatemseBF1TurnMacro LiveUpdatemseBF1Macro " &
            "getmseBF3Class getmseBF3Weapon getmseBF3Profile getmseBF3Macro getmseBF3KeyBinding getmseBF3UserOption " &
            "getmseBF3ReviveMacro getmseBF3AutoSpotMacro getmseBF3TurnMacro UpdatemseBF3Profile UpdatemseBF3Macro " &
            "UpdatemseBF3KeyBinding UpdatemseBF3UserOption UpdatemseBF3ReviveMacro UpdatemseBF3AutoSpotMacro " &
            "UpdatemseBF3TurnMacro LiveUpdatemseBF3UserOption LiveUpdatemseBF3ReviveMacro " &
            "LiveUpdatemseBF3AutoSpotMacro LiveUpdatemseBF3TurnMacro LiveUpdatemseBF3Macro " &
            "getmseBF4Class getmseBF4Weapon getmseBF4Profile getmseBF4Macro getmseBF4KeyBinding getmseBF4UserOption " &
            "getmseBF4ReviveMacro getmseBF4AutoSpotMacro getmseBF4TurnMacro UpdatemseBF4Profile UpdatemseBF4Macro " &
            "UpdatemseBF4KeyBinding UpdatemseBF4UserOption UpdatemseBF4ReviveMacro UpdatemseBF4AutoSpotMacro " &
            "UpdatemseBF4TurnMacro LiveUpdatemseBF4UserOption LiveUpdatemseBF4ReviveMacro LiveUpdatemseBF4AutoSpotMacro LiveUpdatemseBF4TurnMacro LiveUpdatemseBF4Macro " &
            "getmseCSGOClass getmseCSGOWeapon getmseCSGOProfile getmseCSGOMacro getmseCSGOKeyBinding " &
            "getmseCSGOUserOption getmseCSGOBunnyHopMacro getmseCSGOTurnMacro UpdatemseCSGOProfile UpdatemseCSGOMacro " &
            "UpdatemseCSGOKeyBinding UpdatemseCSGOUserOption UpdatemseCSGOBunnyHop UpdatemseCSGOTurnMacro " &
            "LiveUpdatemseCSGOUserOption LiveUpdatemseCSGOBunnyHop LiveUpdatemseCSGOTurnMacro " &
            "getmsePUBGClass getmsePUBGWeapon getmsePUBGProfile getmsePUBGMacro getmsePUBGKeyBinding " &
            "getmsePUBGUserOption getmsePUBGBunnyHopMacro getmsePUBGTurnMacro UpdatemsePUBGProfile UpdatemsePUBGMacro " &
            "UpdatemsePUBGKeyBinding UpdatemsePUBGUserOption UpdatemsePUBGBunnyHop UpdatemsePUBGTurnMacro").Split(" "c))

        Private ReadOnly _store As DataStore

        Public Sub New(dataFolder As String)
            ' Which stored type each game's gets answer with, by the item type an update sends.
            Dim gets = Operations.Where(Function(op) op.StartsWith("getmse")).Select(Function(op) ResultType(op))
            _store = New DataStore(dataFolder, gets.ToDictionary(Function(t) If(ItemType(t), t)))
        End Sub

        ''' <summary>Hosts the service on baseAddress with the data in dataFolder and opens it.</summary>
        Public Shared Function Start(baseAddress As Uri, dataFolder As String) As ServiceHost
            Dim host As New ServiceHost(New WebService(dataFolder), baseAddress)
            host.AddServiceEndpoint(GetType(IWebServiceSoap), New BasicHttpBinding With {.MaxReceivedMessageSize = Integer.MaxValue}, "")
            host.Open()
            Return host
        End Function

        Public Function Answer(request As Message) As Message Implements IWebServiceSoap.Answer
            Dim op As String = request.Headers.Action.Substring(Tempuri.Length)
            If Not Operations.Contains(op) Then Throw New ActionNotSupportedException(op)
            Dim requestType As Type = ContractType(op & "Request")
            Dim responseType As Type = ContractType(op & "Response")
            Dim body As Object = TypedMessageConverter.Create(requestType, request.Headers.Action, Tempuri).FromMessage(request).Body
            Dim response As Object = Activator.CreateInstance(responseType)
            response.Body = Activator.CreateInstance(ContractType(op & "ResponseBody"))
            Dim result As Object = Perform(op, body)
            If result IsNot Nothing Then response.Body.GetType().GetField(op & "Result").SetValue(response.Body, result)
            Return TypedMessageConverter.Create(responseType, request.Headers.Action & "Response", Tempuri).ToMessage(response, request.Version)
        End Function

        Private Function Perform(op As String, body As Object) As Object
            Dim sent As mseUserDto = body.clientUserDto
            If op = "Login" Then Return Login(sent)

            Dim user As mseUserDto = _store.FindUser(sent)
            If user Is Nothing Then Throw New FaultException("Unknown user!")
            Select Case op
                Case "Logout"
                    Return Nothing
                Case "getMseGames", "getMseSupportedKeyboards", "getMseSupportedMice", "getMseSupportedPads", "getMseSupportedControllers"
                    Return _store.ReadShared(ResultType(op))
                Case "getMseKeyboardLayout"
                    Return _store.ReadKeyboardLayout(user.mseUserDevices(0).Keyboard_Layout)
                Case "UpdatePassword"
                    user.UserPassword = sent.UserPassword
                Case "UpdateOptions_main", "UpdateOptions_display", "UpdateOptions_live", "UpdateOptions_skins", "UpdateLiveGame"
                    user.mseUserSettings = sent.mseUserSettings
                Case "UpdateKeyboard", "UpdateMouse", "UpdatePad", "UpdateController"
                    user.mseUserDevices = sent.mseUserDevices
                Case Else
                    Return GameData(op, user, body)
            End Select
            _store.SaveUser(user)
            Return user
        End Function

        ''' <summary>The user found by user name or e-mail with the right password, or a refusal.</summary>
        Private Function Login(sent As mseUserDto) As mseUserDto
            Dim user As mseUserDto = _store.FindUser(sent)
            If user Is Nothing OrElse user.UserPassword <> sent.UserPassword Then
                Return New mseUserDto With {.UserName = sent.UserName, .Email = sent.Email,
                                            .Response_Server = "Wrong user name or password!"}
            End If
            user.Response_Server = "OK"
            Return user
        End Function

        ''' <summary>getmse..: what the user saved or the starting data; Updatemse..: stores the DTO sent and
        ''' answers True; LiveUpdatemse..: stores it and answers it.</summary>
        Private Function GameData(op As String, user As mseUserDto, body As Object) As Object
            Dim game As String = Regex.Match(op, "^(?:get|Update|LiveUpdate)mse(BF1|BF3|BF4|CSGO|PUBG)").Groups(1).Value
            If op.StartsWith("get") Then Return _store.ReadGameData(user, game, ResultType(op))

            Dim value As Object = body.GetType().GetFields().Single(Function(f) f.Name <> "clientUserDto").GetValue(body)
            _store.SaveGameData(user, game, value)
            Return If(op.StartsWith("Live"), value, True)
        End Function

        Friend Shared Function ContractType(name As String) As Type
            Return GetType(mseUserDto).Assembly.GetType(GetType(mseUserDto).Namespace & "." & name, True)
        End Function

        Private Shared Function ResultType(op As String) As Type
            Return ContractType(op & "ResponseBody").GetField(op & "Result").FieldType
        End Function

        ''' <summary>The item type of an ArrayOf.. list type, Nothing for a single DTO.</summary>
        Private Shared Function ItemType(type As Type) As Type
            Return If(type.BaseType.IsGenericType, type.BaseType.GetGenericArguments()(0), Nothing)
        End Function

    End Class

End Namespace
