' The tests hand frames to HS485_Interface.Recieve as if the line had read them.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("Interface_HS485.Tests")>
