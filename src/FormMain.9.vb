Imports System.IO.Ports
Imports System.Data.OleDb
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

#Region "Freetext - Variables and Buttons"

#Region "Variables and Declarations"



#End Region


    ''' <summary>
    ''' WinForms controls may only be touched on the thread that created them, and SerialPort raises
    ''' DataReceived on a worker thread. A delegate taking one String is the shape Control.Invoke or
    ''' BeginInvoke needs to run such a handler on the UI thread.
    ''' </summary>
    Private Delegate Sub ReceivingDelegate(ByVal data As String)


#End Region

End Class
