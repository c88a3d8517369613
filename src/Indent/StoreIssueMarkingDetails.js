// The page's own script: the functions that the scripts sent by GenFunction.RunScript call.

// Shows a message of the given type ('Info', 'Warning', 'Error') in the page's message box.
function ShowError(type, message) {
    var box = document.getElementById('divErrorMessage');
    box.className = 'msg' + type;
    box.textContent = type + ': ' + message;
}

// Draws the master box that ticks and unticks every row box. It stands inside the UpdatePanel, so
// a partial postback that redraws the rows removes it and the next DrawMaster() draws it again.
function DrawMaster() {
    var rowBoxes = document.querySelectorAll('.childcheck');
    if (rowBoxes.length === 0 || document.getElementById('chkMaster')) return;
    var table = rowBoxes[0].closest('table');
    var label = document.createElement('label');
    label.innerHTML = '<input type="checkbox" id="chkMaster" /> Mark all';
    table.parentNode.insertBefore(label, table);
    document.getElementById('chkMaster').onclick = function () {
        var boxes = document.querySelectorAll('.childcheck');
        for (var i = 0; i < boxes.length; i++) boxes[i].checked = this.checked;
    };
}

// Closes the dialog that holds the page: the frame it stands in, else the window.
function ParentDialogClose() {
    var frame = window.frameElement;
    if (frame) frame.parentNode.removeChild(frame);
    else window.close();
}
