<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
Friend Class MDIParent1
    
    Private Shared resourceMan As Global.System.Resources.ResourceManager
    
    Private Shared resourceCulture As Global.System.Globalization.CultureInfo
    
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Friend Sub New()
        MyBase.New
    End Sub
    
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("XBRL.MDIParent1", GetType(MDIParent1).Assembly)
                resourceMan = temp
            End If
            Return resourceMan
        End Get
    End Property
    
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return resourceCulture
        End Get
        Set
            resourceCulture = value
        End Set
    End Property
    
    Friend Shared ReadOnly Property CopyToolStripMenuItem_Image() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("CopyToolStripMenuItem.Image", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property CutToolStripMenuItem_Image() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("CutToolStripMenuItem.Image", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property IndexToolStripMenuItem_Image() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("IndexToolStripMenuItem.Image", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property MenuStrip_TrayLocation() As System.Drawing.Point
        Get
            Dim obj As Object = ResourceManager.GetObject("MenuStrip.TrayLocation", resourceCulture)
            Return CType(obj,System.Drawing.Point)
        End Get
    End Property
    
    Friend Shared ReadOnly Property NewToolStripMenuItem_Image() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("NewToolStripMenuItem.Image", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property OpenToolStripMenuItem_Image() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("OpenToolStripMenuItem.Image", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property PasteToolStripMenuItem_Image() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("PasteToolStripMenuItem.Image", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property PrintPreviewToolStripMenuItem_Image() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("PrintPreviewToolStripMenuItem.Image", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property PrintToolStripMenuItem_Image() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("PrintToolStripMenuItem.Image", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property RedoToolStripMenuItem_Image() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("RedoToolStripMenuItem.Image", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property SaveToolStripMenuItem_Image() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("SaveToolStripMenuItem.Image", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property SearchToolStripMenuItem_Image() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("SearchToolStripMenuItem.Image", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property StatusStrip_TrayLocation() As System.Drawing.Point
        Get
            Dim obj As Object = ResourceManager.GetObject("StatusStrip.TrayLocation", resourceCulture)
            Return CType(obj,System.Drawing.Point)
        End Get
    End Property
    
    Friend Shared ReadOnly Property ToolTip_TrayLocation() As System.Drawing.Point
        Get
            Dim obj As Object = ResourceManager.GetObject("ToolTip.TrayLocation", resourceCulture)
            Return CType(obj,System.Drawing.Point)
        End Get
    End Property
    
    Friend Shared ReadOnly Property UndoToolStripMenuItem_Image() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("UndoToolStripMenuItem.Image", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
End Class
