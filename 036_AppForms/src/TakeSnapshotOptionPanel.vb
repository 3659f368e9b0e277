Partial Class TakeSnapshotOptionPanel

End Class
