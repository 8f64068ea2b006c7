''' <summary>
''' Represents the current web request
''' </summary>
Public Interface ICurrentWebRequest
  ''' <summary>
  ''' The URI of the request
  ''' </summary>
  ReadOnly Property Uri As Uri
  ''' <summary>
  ''' The domain user
  ''' </summary>
  ReadOnly Property CurrentUser As String
  ''' <summary>
  ''' Whether this is a local request
  ''' </summary>
  ReadOnly Property IsLocalRequest As Boolean
  ''' <summary>
  ''' Session ID
  ''' </summary>
  ReadOnly Property SessionGuid As String
  ''' <summary>
  ''' Gets absolute URI of a relative one
  ''' </summary>
  ''' <param name="relativeUri">URI</param>
  Function AbsoluteUriOf(relativeUri As String) As String
End Interface
