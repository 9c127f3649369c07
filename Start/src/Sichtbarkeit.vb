' The test project calls the program's modules, which are Friend, directly.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("Tests")>
