' My.Resources: the images the menus and toolbars name; each is a blank placeholder (Resources/blank.png).
Namespace My.Resources
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then resourceMan = New Global.System.Resources.ResourceManager("talneNor.Resources", GetType(Resources).Assembly)
                Return resourceMan
            End Get
        End Property

        Private Function GetBitmap(ByVal name As String) As Global.System.Drawing.Bitmap
            Return CType(ResourceManager.GetObject(name), Global.System.Drawing.Bitmap)
        End Function

        Friend ReadOnly Property COMPARE() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("COMPARE")
            End Get
        End Property

        Friend ReadOnly Property DIGITAL() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("DIGITAL")
            End Get
        End Property

        Friend ReadOnly Property INJECTOR() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("INJECTOR")
            End Get
        End Property

        Friend ReadOnly Property LOGTABL() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("LOGTABL")
            End Get
        End Property

        Friend ReadOnly Property Nitrous() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Nitrous")
            End Get
        End Property

        Friend ReadOnly Property PROP() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("PROP")
            End Get
        End Property

        Friend ReadOnly Property SWD() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("SWD")
            End Get
        End Property

        Friend ReadOnly Property TPS() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("TPS")
            End Get
        End Property

        Friend ReadOnly Property TRACK() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("TRACK")
            End Get
        End Property

        Friend ReadOnly Property Telemetry() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("Telemetry")
            End Get
        End Property

        Friend ReadOnly Property WispRefresh() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("WispRefresh")
            End Get
        End Property

        Friend ReadOnly Property about() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("about")
            End Get
        End Property

        Friend ReadOnly Property addlap() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("addlap")
            End Get
        End Property

        Friend ReadOnly Property bluetooth() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("bluetooth")
            End Get
        End Property

        Friend ReadOnly Property calculator() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("calculator")
            End Get
        End Property

        Friend ReadOnly Property chladd() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("chladd")
            End Get
        End Property

        Friend ReadOnly Property chledit() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("chledit")
            End Get
        End Property

        Friend ReadOnly Property constant() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("constant")
            End Get
        End Property

        Friend ReadOnly Property contents() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("contents")
            End Get
        End Property

        Friend ReadOnly Property copy() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("copy")
            End Get
        End Property

        Friend ReadOnly Property delete() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("delete")
            End Get
        End Property

        Friend ReadOnly Property eventlog() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("eventlog")
            End Get
        End Property

        Friend ReadOnly Property eventlogWarn() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("eventlogWarn")
            End Get
        End Property

        Friend ReadOnly Property excel_table() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("excel_table")
            End Get
        End Property

        Friend ReadOnly Property forward_blue() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("forward_blue")
            End Get
        End Property

        Friend ReadOnly Property hotplug() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("hotplug")
            End Get
        End Property

        Friend ReadOnly Property index() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("index")
            End Get
        End Property

        Friend ReadOnly Property internetconnection() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("internetconnection")
            End Get
        End Property

        Friend ReadOnly Property math() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("math")
            End Get
        End Property

        Friend ReadOnly Property measure() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("measure")
            End Get
        End Property

        Friend ReadOnly Property new_edit() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("new_edit")
            End Get
        End Property

        Friend ReadOnly Property paste() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("paste")
            End Get
        End Property

        Friend ReadOnly Property print() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("print")
            End Get
        End Property

        Friend ReadOnly Property print_setup() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("print_setup")
            End Get
        End Property

        Friend ReadOnly Property save() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("save")
            End Get
        End Property

        Friend ReadOnly Property search() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("search")
            End Get
        End Property

        Friend ReadOnly Property send() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("send")
            End Get
        End Property

        Friend ReadOnly Property MSD() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("MSD")
            End Get
        End Property

        Friend ReadOnly Property gear() As Global.System.Drawing.Bitmap
            Get
                Return GetBitmap("gear")
            End Get
        End Property
    End Module
End Namespace
