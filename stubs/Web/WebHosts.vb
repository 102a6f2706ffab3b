' Stand-in for the outside web hosts (MPC, JPL, ESA and the program's own download hosts). Registered by
' the tests with WebRequest.RegisterPrefix, it serves <root>/<host><path> (the query kept in the file name)
' from a folder the test fills; a missing file answers as a missing page does (404). The program itself
' does not register it.
Imports System.IO
Imports System.Net

Public Class WebHosts
    Implements IWebRequestCreate

    Private Shared root As String

    ''' <summary>Serves http and https from the folder given.</summary>
    Public Shared Sub Register(folder As String)
        root = folder
        Dim creator As New WebHosts
        WebRequest.RegisterPrefix("http://", creator)
        WebRequest.RegisterPrefix("https://", creator)
    End Sub

    ''' <summary>The file that answers an address.</summary>
    Public Shared Function FileFor(address As Uri) As String
        Return Path.Combine(root, address.Host) & Uri.UnescapeDataString(address.PathAndQuery)
    End Function

    Public Function Create(uri As Uri) As WebRequest Implements IWebRequestCreate.Create
        Return New HostRequest(uri)
    End Function

    Private Class HostRequest
        Inherits WebRequest

        Private ReadOnly address As Uri
        Private ReadOnly sent As New MemoryStream

        Public Sub New(uri As Uri)
            address = uri
        End Sub

        Public Overrides ReadOnly Property RequestUri As Uri
            Get
                Return address
            End Get
        End Property
        Public Overrides Property Method As String = "GET"
        Public Overrides Property Headers As New WebHeaderCollection
        Public Overrides Property Credentials As ICredentials
        Public Overrides Property UseDefaultCredentials As Boolean
        Public Overrides Property Timeout As Integer = 100000
        Public Overrides Property ContentType As String
        Public Overrides Property ContentLength As Long
        Public Overrides Property PreAuthenticate As Boolean
        Public Overrides Property Proxy As IWebProxy

        ''' <summary>
        ''' Whatever is written here is kept but never read, so a posted body does not change the
        ''' answer.
        ''' </summary>
        Public Overrides Function GetRequestStream() As Stream
            Return sent
        End Function

        Public Overrides Function GetResponse() As WebResponse
            ' The file is chosen from the address alone. Method and headers are not used, so a
            ' POST is answered like a GET.
            Dim name = FileFor(address)
            If Not File.Exists(name) Then
                ' This exception carries no Response, unlike HttpWebRequest, whose 404
                ' WebException holds an HttpWebResponse with status NotFound.
                Throw New WebException("The remote server returned an error: (404) Not Found.", WebExceptionStatus.ProtocolError)
            End If
            Return New HostResponse(address, File.ReadAllBytes(name))
        End Function

        Public Overrides Function BeginGetResponse(callback As AsyncCallback, state As Object) As IAsyncResult
            Dim work As Func(Of WebResponse) = AddressOf GetResponse
            Return work.BeginInvoke(callback, work)
        End Function

        Public Overrides Function EndGetResponse(asyncResult As IAsyncResult) As WebResponse
            Return DirectCast(asyncResult.AsyncState, Func(Of WebResponse)).EndInvoke(asyncResult)
        End Function
    End Class

    Private Class HostResponse
        Inherits WebResponse

        Private ReadOnly address As Uri
        Private ReadOnly body As Byte()

        Public Sub New(uri As Uri, content As Byte())
            address = uri
            body = content
        End Sub

        Public Overrides Function GetResponseStream() As Stream
            Return New MemoryStream(body, False)
        End Function
        Public Overrides Property ContentLength As Long
            Get
                Return body.Length
            End Get
            Set(value As Long)
            End Set
        End Property
        Public Overrides Property ContentType As String = "application/octet-stream"
        Public Overrides ReadOnly Property ResponseUri As Uri
            Get
                Return address
            End Get
        End Property
        Public Overrides ReadOnly Property Headers As New WebHeaderCollection
    End Class
End Class
