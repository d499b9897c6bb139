Option Strict On
Option Explicit On
Option Infer Off

'''<summary>
''' Represents an asynchron reception.
'''</summary>
Public Delegate Sub ReceptionEvt(sync_ As SynchroComm, e As ReceptionEvtArgs)
