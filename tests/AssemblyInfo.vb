' The forms under test share one UI state (Application.OpenForms, the database file): run one test at a time.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>
