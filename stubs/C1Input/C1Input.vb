' Stand-in for ComponentOne's input controls (C1.Win.C1Input), which no registry here serves.
' The plain WinForms TextBox and Button, with only the members that UC1's designer sets.

Public Enum VisualStyle
    System
    Office2007Blue
End Enum

Public Class C1TextBox
    Inherits Global.System.Windows.Forms.TextBox
    Implements Global.System.ComponentModel.ISupportInitialize

    Public Property VisualStyle As VisualStyle

    Public Sub BeginInit() Implements Global.System.ComponentModel.ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements Global.System.ComponentModel.ISupportInitialize.EndInit
    End Sub
End Class

Public Class C1Button
    Inherits Global.System.Windows.Forms.Button

    Public Property VisualStyleBaseStyle As VisualStyle
End Class
