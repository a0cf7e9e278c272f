' The parts built on these register sets and limits (their members are Friend).
<Assembly: Runtime.CompilerServices.InternalsVisibleTo("D5264SRev6")>
<Assembly: Runtime.CompilerServices.InternalsVisibleTo("D5263SRev1")>
<Assembly: Runtime.CompilerServices.InternalsVisibleTo("D5263SRev0")>
