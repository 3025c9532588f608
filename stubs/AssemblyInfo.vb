' Stand-ins for the outside libraries that the program uses and that no registry serves here.
' Each folder of this project stands in for one library; the README names them.
<Assembly: System.Reflection.AssemblyTitle("Stubs")>
