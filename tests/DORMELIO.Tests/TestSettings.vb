' The tests that host the service stand-in use the address App.config names, so no two run at once.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
