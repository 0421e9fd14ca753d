''' <summary>
''' Empty class; Language uses GetType on it to find the resource assembly.
''' </summary>
Friend Class gelenForm
End Class
