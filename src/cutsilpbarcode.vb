' Declares the public class cutsilpbarcode, which defines no fields or methods.
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Imports System.Drawing.Printing

Public Class cutsilpbarcode

End Class
