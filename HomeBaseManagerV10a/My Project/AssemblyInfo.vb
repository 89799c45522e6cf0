' The tests run the form's own code (tests/HomeBaseManager.Tests).
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("HomeBaseManager.Tests")>
