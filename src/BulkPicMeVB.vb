Option Explicit On
Option Infer Off
Imports System.Drawing.Imaging
Imports System.Security

Partial Public Class BulkPicMe
    Inherits System.Windows.Forms.Form

    ' Output options & preview

    'Output folder

    'Colour tab

    ' Results

    ' Results: Error tab

End Class
