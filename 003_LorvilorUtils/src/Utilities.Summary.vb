Option Strict On
Imports Microsoft.VisualBasic
Imports System
Imports System.Windows.Forms

''' <summary>
''' A collection of useful functions for LORVILOR scripting.
'''</summary>
Partial Public Class Utilities
    Implements IDisposable


End Class
