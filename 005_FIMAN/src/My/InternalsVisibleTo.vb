' The tests of the Visual Basic parts (tests/FIMAN.VBTests) call the program's modules, which are Friend.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("FIMAN.VBTests")>
