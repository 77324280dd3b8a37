''' <summary>
''' Module that holds the assembly key as a program-wide constant.
''' </summary>
Module Main
    Public Const AssemblyKey = "YOUR_ASSEMBLY_KEY"
End Module
