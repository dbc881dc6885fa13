// Stand-in for the Telerik combo box's client side, written once by RadScriptManager:
// $find(clientId) gives a rendered combo's client object, and after the user picks an item
// the function named in OnClientSelectedIndexChanged is called with (sender, eventArgs).
(function () {
    function RadComboBox(element) {
        this._element = element;
    }
    RadComboBox.prototype.get_value = function () {
        return this._element.value;
    };
    window.$find = function (id) {
        var element = document.getElementById(id);
        return element && element.tagName === 'SELECT' ? new RadComboBox(element) : null;
    };
    document.addEventListener('change', function (e) {
        var handler = e.target.getAttribute('data-onselectedindexchanged');
        if (e.target.tagName === 'SELECT' && handler && typeof window[handler] === 'function') {
            // The page script reads nothing from the event arguments.
            window[handler](new RadComboBox(e.target), {});
        }
    });
})();
