' Holds a mutable record of a pack name, pack number, colour, item number and SVG flag, each
' exposed through a read/write property that stores values without validation.
Namespace TelmeTo
Public Class LibTag
  Private mPackName As String = ""
  Private mColor As Color = Color.Transparent
  ''' <summary>
  ''' Both IDs default to -1 and the name to an empty string when the parameterless constructor is
  ''' used.
  ''' </summary>
  Private mID As Integer = -1
  Private mSvg As Boolean = False
  Private mPackID As Integer = -1
  Public Sub New()
  End Sub

  ''' <summary>
  ''' Argument order differs from field order: pack ID comes second, ahead of the colour, and the
  ''' item ID fourth, so positional callers must follow this signature.
  ''' </summary>
  Public Sub New(_mPackName As String,
                 _mPackID As Integer,
                 _mColor As Color,
                 _mID As Integer,
                 Svg As Boolean)
    mPackName = _mPackName
    mColor = _mColor
    mID = _mID
    mSvg = Svg
    mPackID = _mPackID
  End Sub

  Public Property PackName As String
    Get
      Return mPackName
    End Get
    Set(value As String)
      mPackName = value
    End Set
  End Property

  ''' <summary>
  ''' Backed by mColor, which defaults to Color.Transparent.
  ''' </summary>
  Public Property IconColor As Color
    Get
      Return mColor
    End Get
    Set(value As Color)
      mColor = value
    End Set
  End Property

  Public Property ID As Integer
    Get
      Return mID
    End Get
    Set(value As Integer)
      mID = value
    End Set
  End Property

  Public Property IsSvg As Boolean
    Get
      Return mSvg
    End Get
    Set(value As Boolean)
      mSvg = value
    End Set
  End Property

  Public Property PackID As Integer
    Get
      Return mPackID
    End Get
    Set(value As Integer)
      mPackID = value
    End Set
  End Property
End Class
End Namespace
