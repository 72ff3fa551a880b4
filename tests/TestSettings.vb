' The tests share process-wide state (XDG_CONFIG_HOME, WinForms message loop, clipboard): run them one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
