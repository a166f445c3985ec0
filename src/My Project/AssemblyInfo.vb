Imports System.Reflection

' アセンブリ情報。AssemblyVersion は SysVer.Get_SystemVer が読み、SYS_VER_NUM（3.0.0 → 30000）
' としてプロジェクトファイルの1行目に書かれる。
<Assembly: AssemblyTitle("PC横桟橋上部工")>
<Assembly: AssemblyProduct("PC横桟橋上部工")>
<Assembly: AssemblyVersion("3.0.0.0")>
<Assembly: AssemblyFileVersion("3.0.0.0")>
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("Tests")>
