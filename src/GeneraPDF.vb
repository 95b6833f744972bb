''' <summary>
''' Declares a public class that currently holds no fields, methods or state.
''' </summary>
Public Class GeneraPDF


End Class
