Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>
    ''' The strongly typed images of "My Project/Resources.resx".
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("MoveUser.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Private Function GetBitmap(ByVal sName As String) As Global.System.Drawing.Bitmap
            Return CType(ResourceManager.GetObject(sName), Global.System.Drawing.Bitmap)
        End Function

        Friend ReadOnly Property Desktop() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Desktop")
            End Get
        End Property

        Friend ReadOnly Property Download2() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Download2")
            End Get
        End Property

        Friend ReadOnly Property Excel() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Excel")
            End Get
        End Property

        Friend ReadOnly Property No_Microsoft_Teams() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("No_Microsoft_Teams")
            End Get
        End Property

        Friend ReadOnly Property Office() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Office")
            End Get
        End Property

        Friend ReadOnly Property OPENFOLD() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("OPENFOLD")
            End Get
        End Property

        Friend ReadOnly Property Outlook() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Outlook")
            End Get
        End Property

        Friend ReadOnly Property PowerPoint() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("PowerPoint")
            End Get
        End Property

        Friend ReadOnly Property RegionalSettings() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("RegionalSettings")
            End Get
        End Property

        Friend ReadOnly Property Word() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Word")
            End Get
        End Property
    End Module
End Namespace
