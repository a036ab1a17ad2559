Option Strict Off
Option Explicit On


''' <summary>
''' Plain settings holder for one batch job. Setters do no validation.
''' </summary>
Friend Class clsCVBatchRunItem
	
	'holds an action (i.e. convert) and run mode (jobtype) for a selected set of source files on disk
	Private mvaraction As PdfGUIConstants.OperationTypeSpecifier
	Private mvarrunmode As PdfGUIConstants.JobTypeSpecifier
	Private mvarfileFormats As New Collection
	Private mvarrecursive As Boolean 'as in "recursively search through the Src file tree, looking for files of the appropriate extension"
	Private mvarmergedir As Boolean 'as in "Merge results in tree output"
	Private mvarsplit As Boolean 'as in "Split multipage output files"
	Private mvarreplicate As Boolean 'as in "maintain source sub-directory structure within output directory"
	Private mvarclobber As Boolean 'as in, "overwrite output file if it exists"
	
	Private mvarsrcPath As String 'as in Src file path
	Private mvardestPath As String 'as in Dest file path
	'local variable(s) to hold property value(s)
	
	Public Property destPath() As String
        Get
            destPath = mvardestPath
        End Get
        Set(ByVal value As String)
            mvardestPath = value
        End Set
    End Property
	
	Public Property srcPath() As String
        Get
            srcPath = mvarsrcPath
        End Get
        Set(ByVal value As String)
            mvarsrcPath = value
        End Set
    End Property
	
	''' <summary>
	''' When True, an existing output file is overwritten instead of kept.
	''' </summary>
	Public Property clobber() As Boolean
        Get
            clobber = mvarclobber
        End Get
        Set(ByVal value As Boolean)
            mvarclobber = value
        End Set
    End Property
	
    ''' <summary>
    ''' When True, source sub-folders are recreated under destPath.
    ''' </summary>
    Public Property replicate() As Boolean
        Get
            replicate = mvarreplicate
        End Get
        Set(ByVal value As Boolean)
            mvarreplicate = value
        End Set
    End Property
	
    Public Property splitOutput() As Boolean
        Get
            splitOutput = mvarsplit
        End Get
        Set(ByVal value As Boolean)
            mvarsplit = value
        End Set
    End Property
	
    Public Property mergedir() As Boolean
        Get
            mergedir = mvarmergedir
        End Get
        Set(ByVal value As Boolean)
            mvarmergedir = value
        End Set
    End Property
	
    ''' <summary>
    ''' When True, srcPath is searched through all sub-folders for matching extensions.
    ''' </summary>
    Public Property recursive() As Boolean
        Get
            recursive = mvarrecursive
        End Get
        Set(ByVal value As Boolean)
            mvarrecursive = value
        End Set
    End Property
	
    Public Property runmode() As PdfGUIConstants.JobTypeSpecifier
        Get
            runmode = mvarrunmode
        End Get
        Set(ByVal value As PdfGUIConstants.JobTypeSpecifier)
            mvarrunmode = value
        End Set
    End Property
	
    Public Property action() As PdfGUIConstants.OperationTypeSpecifier
        Get
            action = mvaraction
        End Get
        Set(ByVal value As PdfGUIConstants.OperationTypeSpecifier)
            mvaraction = value
        End Set
    End Property
End Class
