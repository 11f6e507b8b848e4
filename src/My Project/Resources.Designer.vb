Namespace My.Resources
    ' The strongly typed access to the project's images in Resources.resx.
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Training_Management_System.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Add() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Add", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Edit2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Edit2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Insert() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Insert", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Remove() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Remove", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Schedulingx() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Schedulingx", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SettingUp() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SettingUp", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Changename() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Changename", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Enteringdates() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Enteringdates", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Other() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Other", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Scheduling2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Scheduling2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Reviewingx() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Reviewingx", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Creatingforms() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Creatingforms", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Quizfunctionsx() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Quizfunctionsx", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Rostering6() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Rostering6", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Additional() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Additional", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
