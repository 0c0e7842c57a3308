Namespace My.Resources
    
    '''<summary>
    '''  Classe di risorse fortemente tipizzata per la ricerca di stringhe localizzate e così via.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Restituisce l'istanza di ResourceManager nella cache utilizzata da questa classe.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ScreenNet.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Esegue l'override della proprietà CurrentUICulture del thread corrente per tutte le
        '''  ricerche di risorse eseguite utilizzando questa classe di risorse fortemente tipizzata.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile (icona) ActiveWindow.
        '''</summary>
        Friend ReadOnly Property ActiveWindow() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("ActiveWindow", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile (icona) Area.
        '''</summary>
        Friend ReadOnly Property Area() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Area", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile (icona) Delete.
        '''</summary>
        Friend ReadOnly Property Delete() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Delete", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile (icona) DeskTop.
        '''</summary>
        Friend ReadOnly Property DeskTop() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("DeskTop", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile (icona) Download.
        '''</summary>
        Friend ReadOnly Property Download() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Download", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile (icona) Elimina.
        '''</summary>
        Friend ReadOnly Property Elimina() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Elimina", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile (icona) English.
        '''</summary>
        Friend ReadOnly Property English() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("English", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile (icona) Esci.
        '''</summary>
        Friend ReadOnly Property Esci() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Esci", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile (icona) Explorer.
        '''</summary>
        Friend ReadOnly Property Explorer() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Explorer", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile (icona) FindForm.
        '''</summary>
        Friend ReadOnly Property FindForm() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("FindForm", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile (icona) FlipOriz.
        '''</summary>
        Friend ReadOnly Property FlipOriz() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("FlipOriz", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile (icona) FlipVert.
        '''</summary>
        Friend ReadOnly Property FlipVert() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("FlipVert", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile (icona) France.
        '''</summary>
        Friend ReadOnly Property France() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("France", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile (icona) Go.
        '''</summary>
        Friend ReadOnly Property Go() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Go", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile (icona) Help.
        '''</summary>
        Friend ReadOnly Property Help() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Help", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile (icona) Italian.
        '''</summary>
        Friend ReadOnly Property Italian() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Italian", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile (icona) LastRegion.
        '''</summary>
        Friend ReadOnly Property LastRegion() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("LastRegion", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Cerca una stringa localizzata con le impostazioni di licenza.
        '''</summary>
        Friend ReadOnly Property License() As String
            Get
                Return ResourceManager.GetString("License", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Byte[].
        '''</summary>
        Friend ReadOnly Property Matita() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Matita", resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        '''<summary>
        '''  Cerca una stringa localizzata con le informazioni sul programma.
        '''</summary>
        Friend ReadOnly Property msgAbout() As String
            Get
                Return ResourceManager.GetString("msgAbout", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile (icona) Open.
        '''</summary>
        Friend ReadOnly Property Open() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Open", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PayPal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PayPal", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile (icona) Pencil.
        '''</summary>
        Friend ReadOnly Property Pencil() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Pencil", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile (icona) Porta.
        '''</summary>
        Friend ReadOnly Property Porta() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Porta", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Cerca una stringa localizzata con il testo Leggimi.
        '''</summary>
        Friend ReadOnly Property Readme() As String
            Get
                Return ResourceManager.GetString("Readme", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile (icona) Rectangle.
        '''</summary>
        Friend ReadOnly Property Rectangle() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Rectangle", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile (icona) Save.
        '''</summary>
        Friend ReadOnly Property Save() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Save", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile (icona) Schermo.
        '''</summary>
        Friend ReadOnly Property Schermo() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Schermo", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile (icona) Screen2.
        '''</summary>
        Friend ReadOnly Property Screen2() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Screen2", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile (icona) Seleziona.
        '''</summary>
        Friend ReadOnly Property Seleziona() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Seleziona", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile (icona) SingleWindow.
        '''</summary>
        Friend ReadOnly Property SingleWindow() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("SingleWindow", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile (icona) Testo.
        '''</summary>
        Friend ReadOnly Property Testo() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Testo", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile (icona) undo.
        '''</summary>
        Friend ReadOnly Property undo() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("undo", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile (icona) Zoom_Min.
        '''</summary>
        Friend ReadOnly Property Zoom_Min() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Zoom_Min", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile (icona) Zoom_Plus.
        '''</summary>
        Friend ReadOnly Property Zoom_Plus() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Zoom_Plus", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property
    End Module
End Namespace
