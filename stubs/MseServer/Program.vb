' Stand-in for the program's SOAP server: the console start. It serves on the endpoint address the program's
' own config names (so that address stands in one place) until it is stopped.
' Usage: MseServer.exe <the program's App.config or DORMELIO.exe.config> <data folder>
Namespace MseServer

    Module Program

        Sub Main(args As String())
            Dim config As New Xml.XmlDocument()
            config.Load(args(0))
            Dim address As New Uri(config.SelectSingleNode("/configuration/system.serviceModel/client/endpoint/@address").Value)
            WebService.Start(address, args(1))
            Console.WriteLine("MseServer serving " & address.ToString() & " from " & Path.GetFullPath(args(1)))
            Threading.Thread.Sleep(Threading.Timeout.Infinite)
        End Sub

    End Module

End Namespace
