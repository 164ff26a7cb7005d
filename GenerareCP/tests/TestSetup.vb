' The tests share the program's globals (modMain._cpfile, the default frmMain): one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
