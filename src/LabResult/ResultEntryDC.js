// The client side of the DC result entry page: its messages, the print preview and its buttons.
function ShowError(type, message) {
    alert(type + ': ' + message);
}

function PrintPreview(url) {
    window.open(url, '_blank');
}

// Delegated from the document, so that they still work after an UpdatePanel refresh.
$(document).on('click', '.eventSave', function () {
    $('#btnTempSave').click();
});

$(document).on('click', '.eventNew', function () {
    window.close();
});
