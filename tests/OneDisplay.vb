' The tests that open windows share one display, one pointer and one keyboard focus: a click or a
' key meant for one program lands in another's window when two such tests run at once. So the
' test classes run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
