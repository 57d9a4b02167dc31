Imports System.Security.Cryptography

Public Class RuleTests

    <Fact>
    Public Sub Simple3DesGivesTheSameCipherTextForTheSameKeyAndRefusesAnotherKey()
        ' Encryption is deterministic for a given key and text, and the non-ASCII text
        ' round-trips.
        Dim cipher As String = New Simple3Des("key one").EncryptData("pa$$ wörd")
        Assert.NotEqual("pa$$ wörd", cipher)
        Assert.Equal(cipher, New Simple3Des("key one").EncryptData("pa$$ wörd"))
        Assert.Equal("pa$$ wörd", New Simple3Des("key one").DecryptData(cipher))
        ' Decrypting with a different key throws CryptographicException.
        Assert.Throws(Of CryptographicException)(Function() New Simple3Des("key two").DecryptData(cipher))
    End Sub

    <Fact>
    Public Sub SortComparerOrdersByTheColumnsTextAndReversesWhenNotAscending()
        Dim items As New ArrayList()
        ' Each wrapper sorts on sub-item 1. Ascending order gives apple, fig, pear, which is IDs
        ' 2, 3, 1, and False reverses that order.
        For Each texts As String() In {({"1", "pear"}), ({"2", "apple"}), ({"3", "fig"})}
            items.Add(New SortWrapper(New ListViewItem(texts), 1))
        Next
        items.Sort(New SortWrapper.SortComparer(True))
        Assert.Equal({"2", "3", "1"}, items.Cast(Of SortWrapper)().Select(Function(wrapper) wrapper.sortItem.Text))
        items.Sort(New SortWrapper.SortComparer(False))
        Assert.Equal({"1", "3", "2"}, items.Cast(Of SortWrapper)().Select(Function(wrapper) wrapper.sortItem.Text))
    End Sub

End Class
