Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Class Rs1

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
            MyBase.New()
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("WP7V2.Rs1", GetType(Rs1).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend Shared ReadOnly Property PlusQVGA() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PlusQVGA", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property QAppointment() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QAppointment", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property QArrow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QArrow", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property QArrowR() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QArrowR", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Qbat_high() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Qbat_high", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Qbat_low() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Qbat_low", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Qbat_medium() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Qbat_medium", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Qbat_veryhigh() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Qbat_veryhigh", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Qbat_verylow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Qbat_verylow", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property QBing() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QBing", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Qbtleft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Qbtleft", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Qbtright() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Qbtright", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Qbtstart() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Qbtstart", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property QCalendar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QCalendar", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property QEmail() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QEmail", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property QGoogle() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QGoogle", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property QmsExcel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QmsExcel", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property QmsPPT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QmsPPT", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property QmsWord() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QmsWord", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property QOffice() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QOffice", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property QOwner() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QOwner", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property QPeople() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QPeople", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property QPhone() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QPhone", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property QPhoneSearch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QPhoneSearch", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property QPictures() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QPictures", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Qsignal_0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Qsignal_0", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Qsignal_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Qsignal_1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Qsignal_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Qsignal_2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Qsignal_3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Qsignal_3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Qsignal_4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Qsignal_4", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property QSMS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QSMS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property QTitleOffice() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QTitleOffice", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property QTitlePictures() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QTitlePictures", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property QTitlePrograms() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QTitlePrograms", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property QTitleSearch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QTitleSearch", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property QTitleShortcut() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("QTitleShortcut", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property String1() As String
            Get
                Return ResourceManager.GetString("String1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property VAppointment() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VAppointment", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property VArrow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VArrow", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property VArrowR() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VArrowR", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property VBing() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VBing", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Vbtleft() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Vbtleft", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Vbtright() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Vbtright", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property Vbtstart() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Vbtstart", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property VCalendar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VCalendar", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property VEmail() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VEmail", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property VGoogle() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VGoogle", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property VmsExcel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VmsExcel", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property VmsPPT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VmsPPT", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property VmsWord() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VmsWord", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property VOwner() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VOwner", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property VPeople() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VPeople", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property VPhone() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VPhone", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property VPhoneSearch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VPhoneSearch", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property VPictures() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VPictures", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property VSMS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VSMS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property VTitleOffice() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VTitleOffice", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property VTitlePictures() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VTitlePictures", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property VTitlePrograms() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VTitlePrograms", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property VTitleSearch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VTitleSearch", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property VTitleShortcut() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VTitleShortcut", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Class
End Namespace
