Option Explicit On

Imports System.Reflection
Imports Microsoft.VisualBasic.MsgBoxStyle
Imports Microsoft.VisualBasic.MsgBoxResult

Public Module LorvilorGlobal
    ''' <summary>
    ''' References the current instance of the module manager preventing the need
    ''' to store a reference to the module manager in every C++ class instance.
    ''' </summary>
    Public m_iModuleManager As IModuleManager = Nothing

    ''' <summary>
    ''' Replacement for inbuilt MsgBox function - which uses Application.ProductName
    ''' as the default title - this function attempts to find the module title instead.
    ''' Note: This is important in LORVILOR product suite as IApplication.exe can host any number
    ''' of LORVILOR modules.
    ''' </summary>
    Public Function MsgBox(ByVal Prompt As Object, Optional ByVal Buttons As MsgBoxStyle = OkOnly, Optional ByVal Title As Object = Nothing) As MsgBoxResult
        Dim titleText As String = CStr(Title)
        ' A missing or empty title triggers the lookup.
        If titleText Is Nothing OrElse titleText = String.Empty Then
            If Not m_iModuleManager Is Nothing Then
                ' Finds the assembly whose code called this function, so the module manager can
                ' return that module's title.
                Dim callingAssembly As Assembly = Assembly.GetCallingAssembly
                If callingAssembly Is Nothing OrElse _
                   callingAssembly.Equals(GetType(Utilities).Assembly) Then
                    ' A call from this library's own assembly cannot identify a module, so a
                    ' caption should have been passed.
                    Interaction.MsgBox("Internal error: Messagebox in Utilities library is called without specifying the module title!")
                End If
                titleText = m_iModuleManager.getModuleTitle(callingAssembly)
            Else
                ' With no module manager, this is the product name.
                titleText = My.Application.Info.ProductName
            End If
        End If

        Return Interaction.MsgBox(Prompt, Buttons, titleText)
    End Function

End Module
