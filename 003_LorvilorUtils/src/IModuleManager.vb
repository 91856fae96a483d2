' Declares a contract whose implementers return a title string for a given assembly.
Imports System.Reflection

Public Interface IModuleManager
    Function getModuleTitle(ByVal assemblyObj As System.Reflection.Assembly) As String
End Interface
