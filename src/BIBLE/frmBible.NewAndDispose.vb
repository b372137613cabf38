Option Strict On

Namespace Bible
Partial Public Class frmBible
  Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

  Public Sub New()

    ' Do not remove
    MyBase.New()

    ' Set before InitializeComponent, so mclsMenuStyle is not Nothing if anything raised during
    ' that call reads it.
    mclsMenuStyle = New MenuStyle()

    '** This call is required by the Windows Form Designer.
    InitializeComponent()

    '** Add any initialization after the InitializeComponent() call

  End Sub

  '** Form overrides dispose to clean up the component list.
  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    ' Managed components are released only on an explicit Dispose; when disposing is False, other
    ' managed objects must not be touched.
    If disposing Then
      ' components stays Nothing when the designer created no components that need disposal.
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    ' The base form is always disposed, on both paths.
    MyBase.Dispose(disposing)
  End Sub

#End Region

End Class
End Namespace
