' Describes one file format with plain properties: a primary extension, alternative extensions
' held in one string, a display name, a numeric ID and a selected flag. Each property only stores
' and returns its backing field, with no validation, so empty or duplicate values pass through
' unchanged.
Option Strict Off
Option Explicit On


Friend Class clsCVFileFormat
	
	'used to describe a file format
	Private mvarextension As String
	Private mvardisplayName As String
	Private mvarID As Short
    Private mvarselected As Boolean
    Private mvarAltExtensions As String
	
    Public Property altExtensions() As String
        Get
            altExtensions = mvarAltExtensions
        End Get
        Set(ByVal value As String)
            mvarAltExtensions = value
        End Set
    End Property
	
    ''' <summary>
    ''' The selected state is kept on the format object itself, so a change is seen by every holder
    ''' of the same instance.
    ''' </summary>
    Public Property selected() As Boolean
        Get
            selected = mvarselected
        End Get
        Set(ByVal value As Boolean)
            mvarselected = value
        End Set
    End Property
	
    Public Property ID() As Short
        Get
            ID = mvarID
        End Get
        Set(ByVal value As Short)
            mvarID = value
        End Set
    End Property
	
    Public Property displayName() As String
        Get
            displayName = mvardisplayName
        End Get
        Set(ByVal value As String)
            mvardisplayName = value
        End Set
    End Property
	
    Public Property extension() As String
        Get
            extension = mvarextension
        End Get
        Set(ByVal value As String)
            mvarextension = value
        End Set
    End Property
End Class
