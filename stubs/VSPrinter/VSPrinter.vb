' Stands in for the VSPrinter 8 ActiveX control (AxVSPrinter8Lib.AxVSPrinter and the VSPrinter8Lib
' enums) with the members frmPrint uses. Nothing opens frmPrint, so this only lets it build: the
' properties hold their values, the methods do nothing and the events are never raised.
Imports System.ComponentModel

Namespace VSPrinter8Lib

    ' frmPrint passes only numbers (CType(n, ...)); the names say what it uses each for.
    Public Enum TextAlignSettings
        Left = 0
        Center = 1
    End Enum

    Public Enum TableBorderSettings
        Totals = 2
        Table = 10
    End Enum

    Public Enum PrintDialogSettings
        PrinterSetup = 0
        PageSetup = 1
        Print = 2
        FromPage = 100
        ToPage = 101
    End Enum

    Public Enum ExportFormatSettings
        Rtf = 4
    End Enum

End Namespace

Namespace AxVSPrinter8Lib

    Public Class _IVSPrinterEvents_BeforeTableCellEvent
        Public row As Integer
        Public keepFiring As Boolean
    End Class

    Public Class AxVSPrinter
        Inherits Control
        Implements ISupportInitialize

        Public Property OcxState As AxHost.State
        Public Property DocName As String
        Public Property ShowGuides As Integer
        Public Property PhysicalPage As Boolean
        Public Property ExportFile As String
        Public Property ExportFormat As VSPrinter8Lib.ExportFormatSettings
        Public Property Footer As String
        Public Property TextAlign As VSPrinter8Lib.TextAlignSettings
        Public Property Paragraph As String
        Public Property TableBorder As VSPrinter8Lib.TableBorderSettings
        Public Property PageWidth As Double
        Public Property MarginLeft As Double
        Public Property MarginRight As Double
        ''' <summary>
        ''' Stays at 0 unless assigned, since no document is ever built here; the control itself
        ''' reports the number of pages it generated.
        ''' </summary>
        Public Property PageCount As Integer
        Public Property PreviewPage As Integer
        Public Property PreviewPages As Integer
        Public Property Zoom As Integer
        Public Property ZoomMode As Integer
        Public Property [Error] As Integer

        Public Event EndDocEvent As EventHandler
        Public Event EndPage As EventHandler
        Public Event ErrorEvent As EventHandler
        Public Event AfterUserPage As EventHandler
        Public Event BeforeTableCell(ByVal sender As Object, ByVal e As _IVSPrinterEvents_BeforeTableCellEvent)

        Public Sub StartDoc()
        End Sub

        Public Sub EndDoc()
        End Sub

        Public Sub AddTable(ByVal format As String, ByVal header As String, ByVal body As String, Optional ByVal headerShade As Object = Nothing, Optional ByVal bodyShade As Object = Nothing, Optional ByVal append As Object = Nothing)
        End Sub

        ''' <summary>
        ''' Always returns False, which a caller reads as a cancelled dialog; the control shows the
        ''' dialog and returns True when the user confirms it.
        ''' </summary>
        Public Function PrintDialog(ByVal what As VSPrinter8Lib.PrintDialogSettings) As Object
            Return False
        End Function

        Public Sub PrintDoc(ByVal printerOnly As Boolean, ByVal fromPage As Object, ByVal toPage As Object)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
