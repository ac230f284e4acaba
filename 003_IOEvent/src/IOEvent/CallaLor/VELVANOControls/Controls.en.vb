Namespace CallaLor.VELVANOControls
''' <summary>
''' ComboBox here is the name of a type parameter, so this class does not derive from the Windows
''' Forms control. It only stores an index, which starts at 0.
''' </summary>
Public Class VelvanoComboBox(Of ComboBox)

    ' -----------------------------------------------------------------------------------
    ' Member:       i_Index
    ' Type:         Int32
    ' Description:  Save the combobox index
    ' -----------------------------------------------------------------------------------

    Private i_Index As Integer = 0

    Public Sub Init()
    End Sub

    ' -----------------------------------------------------------------------------------
    ' Member:       Index()
    ' Type:         Int32
    ' Description:  Get or set the index
    ' -----------------------------------------------------------------------------------

    Property Index() As Integer
        Get
            Index = i_Index
        End Get
        Set(ByVal Value As Integer)
            i_Index = Value
        End Set
    End Property

End Class

''' <summary>
''' CheckBox names a type parameter, not the control. Instances only carry an index, which defaults
''' to 0.
''' </summary>
Public Class VelvanoCheckBox(Of CheckBox)

    ' -----------------------------------------------------------------------------------
    ' Member:       i_Index
    ' Type:         Int32
    ' Description:  Save the checkbox index
    ' -----------------------------------------------------------------------------------

    Private i_Index As Integer = 0

    Public Sub Init()
    End Sub

    ' -----------------------------------------------------------------------------------
    ' Member:       Index()
    ' Type:         Int32
    ' Description:  Get or set the index
    ' -----------------------------------------------------------------------------------

    Property Index() As Integer
        Get
            Index = i_Index
        End Get
        Set(ByVal Value As Integer)
            i_Index = Value
        End Set
    End Property

End Class

''' <summary>
''' TextBox is a type parameter name. The class keeps an integer index and nothing else, starting at
''' 0.
''' </summary>
Public Class VelvanoTextBox(Of TextBox)

    ' -----------------------------------------------------------------------------------
    ' Member:       i_Index
    ' Type:         Int32
    ' Description:  Save the textbox index
    ' -----------------------------------------------------------------------------------

    Private i_Index As Integer = 0

    Public Sub Init()
    End Sub

    ' -----------------------------------------------------------------------------------
    ' Member:       Index()
    ' Type:         Int32
    ' Description:  Get or set the index
    ' -----------------------------------------------------------------------------------

    Property Index() As Integer
        Get
            Index = i_Index
        End Get
        Set(ByVal Value As Integer)
            i_Index = Value
        End Set
    End Property

End Class
End Namespace
