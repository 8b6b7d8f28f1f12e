Namespace My.Resources
    
    '''<summary>
    '''  Clase de recurso fuertemente tipado, para buscar cadenas traducidas, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Devuelve la instancia de ResourceManager almacenada en caché utilizada por esta clase.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("TD500v3.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Reemplaza la propiedad CurrentUICulture del subproceso actual para todas las
        '''  búsquedas de recursos mediante esta clase de recurso fuertemente tipado.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property C1_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("C1_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property C1_nerves() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("C1_nerves", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property C1_spine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("C1_spine", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property C2_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("C2_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property C2_nerves() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("C2_nerves", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property C2_spine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("C2_spine", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property C3_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("C3_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property C3_nerves() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("C3_nerves", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property C3_spine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("C3_spine", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property C4_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("C4_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property C4_nerves() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("C4_nerves", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property C4_spine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("C4_spine", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property C5_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("C5_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property C5_nerves() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("C5_nerves", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property C5_spine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("C5_spine", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property C6_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("C6_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property C6_nerves() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("C6_nerves", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property C6_spine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("C6_spine", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property C7_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("C7_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property C7_nerves() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("C7_nerves", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property C7_spine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("C7_spine", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property cervical() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cervical", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property cervical_fondo_blanco() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cervical_fondo_blanco", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property cervical_negro() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cervical_negro", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Create() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Create", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property CUERPO() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CUERPO", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Database() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Database", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property databaseSQLite() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("databaseSQLite", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        Friend ReadOnly Property L1_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("L1_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property L1_nerves() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("L1_nerves", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property L1_spine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("L1_spine", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property L2_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("L2_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property L2_nerves() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("L2_nerves", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property L2_spine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("L2_spine", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property L3_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("L3_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property L3_nerves() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("L3_nerves", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property L3_spine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("L3_spine", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property L4_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("L4_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property L4_nerves() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("L4_nerves", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property L4_spine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("L4_spine", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property L5_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("L5_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property L5_nerves() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("L5_nerves", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property L5_spine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("L5_spine", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property lumbar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lumbar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property lumbar_fondo_blanco() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lumbar_fondo_blanco", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property lumbar_negro() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lumbar_negro", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Male() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Male", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property nerves001() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nerves001", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property No_entry() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("No_entry", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property OK() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OK", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Print() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Print", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property S_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property SACR_nerves() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SACR_nerves", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property SACR_spine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SACR_spine", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property spine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("spine", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property T10_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T10_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property T10_nerves() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T10_nerves", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property T10_spine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T10_spine", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property T11_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T11_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property T11_nerves() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T11_nerves", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property T11_spine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T11_spine", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property T12_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T12_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property T12_nerves() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T12_nerves", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property T12_spine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T12_spine", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property T1_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T1_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property T1_nerves() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T1_nerves", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property T1_spine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T1_spine", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property T2_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T2_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property T2_nerves() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T2_nerves", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property T2_spine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T2_spine", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property T3_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T3_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property T3_nerves() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T3_nerves", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property T3_spine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T3_spine", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property T4_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T4_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property T4_nerves() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T4_nerves", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property T4_spine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T4_spine", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property T5_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T5_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property T5_nerves() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T5_nerves", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property T5_spine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T5_spine", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property T6_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T6_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property T6_nerves() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T6_nerves", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property T6_spine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T6_spine", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property T7_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T7_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property T7_nerves() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T7_nerves", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property T7_spine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T7_spine", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property T8_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T8_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property T9_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T9_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property T9_nerves() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T9_nerves", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property T9_spine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T9_spine", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property total() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("total", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property total_fondo_blanco() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("total_fondo_blanco", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property total_negro() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("total_negro", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property triangulo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("triangulo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property Warning() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Warning", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
