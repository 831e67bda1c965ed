''' <summary>
''' Declares global modules that hold shared data and no working logic: folder names, the program's
''' own folder, a search query with its selected row, and position and size records for controls.
''' The values are fixed when each module initializes or are set by callers, since ArquivosXML is
''' empty and nothing here uses them.
''' </summary>
Module mTransferencia

    Public Sub ArquivosXML()


    End Sub

    '----------------------------VARIÁVEIS----------------------------------
    Private caminhoPDA_Carga As String = "\Carga\"
    Private caminhoPDA_Descarga As String = "\Descarga\"

End Module


#Region "---------------------------MÓDULO XML  ------------------------------------"
Module mXML

    ''' <summary>
    ''' Takes the full path of the first module of the running assembly and keeps only its folder
    ''' part.
    ''' </summary>
    Public appPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)
    ''' <summary>
    ''' Built the same way as appPath, so both hold the same folder.
    ''' </summary>
    Public appPathCompleto As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0).FullyQualifiedName)

End Module

#End Region

#Region "----------------------- MÓDULO CALCULADORA -----------------------"

Module mCalculadora
    Public copia As String
    'faz "copia" e senão serve pra nada

End Module

#End Region

#Region "-------------------- MODULO PESQUISA --------------------"
Module mPesquisa
    '=============================================
    'Objetivo do módulo: Mostrar todos os registro 
    'conforme o filtro que serar selecionado pelo 
    'usuário.

    Public pQueryPesquisa As cBancoDados.TQuery 'consulta
    Public pPosicaoQuery As Integer 'Retorna a linha selecionada...  
    ''' <summary>
    ''' Values are set explicitly from 0 to 3.
    ''' </summary>
    Public Enum eOpcao 'Tipos de Label
        Data = 0
        Inteiro = 1
        numero = 2
        letra = 3
    End Enum

    ''' <summary>
    ''' Left, height and width for one label.
    ''' </summary>
    Public Structure sLabel 'label
        Public LeftLabel As Integer
        Public HeightLabel As Integer
        Public WidthLabel As Integer
    End Structure

    Public Structure sTextBox 'text
        Public LeftTextBox As Integer
        Public HeightTextBox As Integer
        Public WidthTextBox As Integer
    End Structure

    Public Structure sComboBox 'ComboBOX
        Public LeftComboBox As Integer
        Public HeightComboBox As Integer
        Public WidthComboBox As Integer
    End Structure
End Module
#End Region
