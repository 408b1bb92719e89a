' The forms share one default frmMain and one working copy: the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
